Imports System.Data.SqlClient

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the amount in txtSoTien as a payment against a supplier's payables. The supplier's
    ''' monthly summary row in tbl_congnomua gets psco raised and cuoiky lowered by the amount. The
    ''' day's detail row in tbl_ctcnmua gets its psco raised. Missing rows are inserted.
    ''' </summary>
    Private Sub CapNhatCongNo(ByVal mancc As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim p As New ClsDuLieu
        Dim ngay, thangg, sql, ngayht As String
        Dim dtb As SqlDataReader
        Dim stt As Integer

        ' A non-numeric amount leaves both tables untouched.
        If Not IsNumeric(txtSoTien.EditValue) Then Exit Sub
        ' Quotes are doubled so a supplier code containing an apostrophe stays inside its N'...'
        ' literal.
        mancc = Replace(mancc, "'", "''")

        'if co du lieu update so du neu chua khai bao 
        If dNgayLap.DateTime.Day < 10 Then
            ngay = "0" & dNgayLap.DateTime.Day
        Else
            ngay = dNgayLap.DateTime.Day
        End If
        If dNgayLap.DateTime.Month < 10 Then
            thangg = "0" & dNgayLap.DateTime.Month
        Else
            thangg = dNgayLap.DateTime.Month
        End If
        ngayht = thangg & "/" & ngay & "/" & dNgayLap.DateTime.Year


        ' The summary row is keyed by the thang and nam parameters, not by the month of dNgayLap.
        sql = "select stt from tbl_congnomua where thang=" & thang & " and nam=" & nam & " and mancc=N'" & mancc & "'"
        dtb = p.ExeCuteReader(sql)
        If dtb.Read Then
            stt = dtb.GetValue(0)
            ' Each reader is closed before the next statement is issued through p.
            dtb.Close()
            ' Commas become dots so the number is read as a SQL decimal, e.g. "1500,5" becomes
            ' 1500.5.
            sql = "update tbl_congnomua set psco=psco+" & Replace(txtSoTien.EditValue, ",", ".") & ", cuoiky=cuoiky-" & Replace(txtSoTien.EditValue, ",", ".") & " where mancc=N'" & mancc & "' and thang=" & thang & " and nam=" & nam
            p.ExeCuteNonquery(sql)
            ' The detail row is matched on calendar day and supplier only.
            sql = "select psno from tbl_ctcnmua where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayht & "' and mancc=N'" & mancc & "'"
            dtb = p.ExeCuteReader(sql)

            If dtb.Read Then
                sql = "update tbl_ctcnmua set psco=psco+" & Replace(txtSoTien.EditValue, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayht & "'  and mancc=N'" & mancc & "'"
                dtb.Close()
                p.ExeCuteNonquery(sql)
            Else
                dtb.Close()
                ' The new detail row carries the summary row's stt, which links the two tables.
                sql = "insert into tbl_ctcnmua values(" & thang & "," & nam & ", '" & ngayht & "'," & 0 & "," & Replace(txtSoTien.EditValue, ",", ".") & ",N'" & mancc & "'," & stt & ")"
                p.ExeCuteNonquery(sql)
            End If

            ' These deletes have no supplier filter. They remove every detail row whose psno and
            ' psco are both 0, and every summary row whose four figures are all 0.
            sql = "delete tbl_ctcnmua where psno=0 and psco=0"
            p.ExeCuteNonquery(sql)

            sql = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
            p.ExeCuteNonquery(sql)


        Else
            dtb.Close()
            ' The MaxStt result becomes the stt of both the new summary row and its detail row.
            stt = p.MaxStt("tbl_congnomua")

            ' When no summary row exists yet, the amount is written as a positive column followed
            ' by its negation.
            sql = "insert into tbl_congnomua values(" & thang & "," & nam & ",N'" & mancc & "'," & 0 & "," & 0 & "," & Replace(txtSoTien.EditValue, ",", ".") & "," & "-" & Replace(txtSoTien.EditValue, ",", ".") & "," & stt & ")"
            p.ExeCuteNonquery(sql)

            sql = "insert into tbl_ctcnmua values(" & thang & "," & nam & ", '" & ngayht & "'," & 0 & "," & Replace(txtSoTien.EditValue, ",", ".") & ",N'" & mancc & "'," & stt & ")"
            p.ExeCuteNonquery(sql)

        End If
    End Sub

    ''' <summary>
    ''' Posts the amount to the cash book in the same way. In tbl_soquytienmat, the row for this
    ''' tiengui flag, month and year gets chi raised and cuoiky lowered. The day's tbl_ctsoquy row
    ''' gets chi raised.
    ''' </summary>
    Private Sub CapNhatSoquy(ByVal thang As Integer, ByVal nam As Integer, ByVal tgui As Integer)
        Dim p As New ClsDuLieu
        Dim ngay, thangg, sql, ngayht As String
        Dim dtb As SqlDataReader
        Dim stt As Integer

        If Not IsNumeric(txtSoTien.EditValue) Then Exit Sub

        'if co du lieu update so du neu chua khai bao 
        If dNgayLap.DateTime.Day < 10 Then
            ngay = "0" & dNgayLap.DateTime.Day
        Else
            ngay = dNgayLap.DateTime.Day
        End If
        If dNgayLap.DateTime.Month < 10 Then
            thangg = "0" & dNgayLap.DateTime.Month
        Else
            thangg = dNgayLap.DateTime.Month
        End If
        ngayht = thangg & "/" & ngay & "/" & dNgayLap.DateTime.Year


        sql = "select stt from tbl_soquytienmat where tiengui=" & tgui & " and thang=" & thang & " and nam=" & nam
        dtb = p.ExeCuteReader(sql)
        If dtb.Read Then
            stt = dtb.GetValue(0)
            dtb.Close()
            sql = "update tbl_soquytienmat set chi=chi+" & Replace(txtSoTien.EditValue, ",", ".") & ", cuoiky=cuoiky-" & Replace(txtSoTien.EditValue, ",", ".") & " where stt=" & stt
            p.ExeCuteNonquery(sql)

            ' The detail row here is matched on calendar day and the summary row's stt, not on a
            ' supplier.
            sql = "select chi from tbl_ctsoquy where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayht & "' and stt=" & stt
            dtb = p.ExeCuteReader(sql)
            If dtb.Read Then
                sql = "update tbl_ctsoquy set chi=chi+" & Replace(txtSoTien.EditValue, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayht & "' and stt=" & stt
                dtb.Close()
                p.ExeCuteNonquery(sql)
            Else
                dtb.Close()
                sql = "insert into tbl_ctsoquy values(" & thang & "," & nam & ",'" & ngayht & "'," & 0 & "," & Replace(txtSoTien.EditValue, ",", ".") & "," & stt & ")"
                p.ExeCuteNonquery(sql)
            End If

            ' The cleanup again covers the whole table, deleting rows where thu and chi are both
            ' 0.
            sql = "delete tbl_ctsoquy where thu=0 and chi=0"
            p.ExeCuteNonquery(sql)

            sql = "delete tbl_soquytienmat where thu=0 and chi=0 and dauky=0 and cuoiky=0"
            p.ExeCuteNonquery(sql)


        Else
            dtb.Close()
            stt = p.MaxStt("tbl_soquytienmat")

            ' The negated amount is wrapped in parentheses, so the text between the commas reads
            ' as one negative value.
            sql = "insert into tbl_soquytienmat values(" & thang & "," & nam & "," & 0 & "," & 0 & "," & Replace(txtSoTien.EditValue, ",", ".") & ",-(" & Replace(txtSoTien.EditValue, ",", ".") & ")," & tgui & "," & stt & ")"
            p.ExeCuteNonquery(sql)

            sql = "insert into tbl_ctsoquy values(" & thang & "," & nam & ", '" & ngayht & "'," & 0 & "," & Replace(txtSoTien.EditValue, ",", ".") & "," & stt & ")"
            p.ExeCuteNonquery(sql)
        End If
    End Sub

    ''' <summary>
    ''' Returns the current local time as "MM/dd/yyyy HH:mm:ss" with every field zero-padded. For
    ''' example, 9:05:03 on the 7th of April gives "04/07/yyyy 09:05:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim ngay, thangg, ketqua As String
        Dim ht As DateTime = DateTime.Now
        If ht.Day < 10 Then
            ngay = "0" & ht.Day
        Else
            ngay = ht.Day
        End If
        If ht.Month < 10 Then
            thangg = "0" & ht.Month
        Else
            thangg = ht.Month
        End If
        ketqua = thangg & "/" & ngay & "/" & ht.Year

        ' Hour comes from the 0–23 clock, so there is no AM/PM marker.
        If ht.Hour < 10 Then
            ketqua = ketqua & " " & "0" & ht.Hour
        Else
            ketqua = ketqua & " " & ht.Hour
        End If
        If ht.Minute < 10 Then
            ketqua = ketqua & ":" & "0" & ht.Minute
        Else
            ketqua = ketqua & ":" & ht.Minute
        End If
        If ht.Second < 10 Then
            ketqua = ketqua & ":" & "0" & ht.Second
        Else
            ketqua = ketqua & ":" & ht.Second
        End If
        Return ketqua
    End Function

End Class
