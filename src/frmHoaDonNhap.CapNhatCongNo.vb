' Adds the invoice total shown on the form to a supplier's purchase-debt records, using a monthly
' summary table (tbl_congnomua) and a per-day detail table (tbl_ctcnmua) linked by stt. It builds
' SQL text from the invoice date and total and runs it through ClsDuLieu. It also builds a
' timestamp string for the current moment.
Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

#Region "Function"

    ''' <summary>
    ''' Adds txtTongTienP as debit (psno) for supplier mncc in month thang/nam. If that month's
    ''' summary row exists, psno and cuoiky both grow, and the day's detail row is raised or
    ''' inserted. Otherwise a new summary row and a detail row sharing its stt are inserted. The
    ''' detail date comes from dNgayHD, not from thang/nam.
    ''' </summary>
    Private Sub CapNhatCongNo(ByVal mncc As String, ByVal thang As Integer, ByVal nam As Integer)
        Dim dl As New ClsDuLieu
        ' Doubling single quotes keeps a name such as O'Neil inside the N'...' literals below.
        mncc = Replace(mncc, "'", "''")
        Dim ngay As String
        ' Zero-padding makes ngayps match the mm/dd/yyyy text of CONVERT style 101, e.g. 5 March
        ' 2024 gives 03/05/2024.
        If dNgayHD.DateTime.Day < 10 Then
            ngay = "0" & dNgayHD.DateTime.Day
        Else
            ngay = dNgayHD.DateTime.Day
        End If
        Dim thangps As String
        If dNgayHD.DateTime.Month < 10 Then
            thangps = "0" & dNgayHD.DateTime.Month
        Else
            thangps = dNgayHD.DateTime.Month
        End If
        Dim ngayps As String
        ngayps = thangps & "/" & ngay & "/" & dNgayHD.DateTime.Year
        Dim str As String
        Dim dr As SqlClient.SqlDataReader
        ' Val reads only the leading numeric part, so empty text gives 0.
        Dim psno As Double = Val(txtTongTienP.EditValue)
        Dim stt As Integer
        Dim dr1 As SqlClient.SqlDataReader
        str = "select stt from tbl_congnomua where thang=" & thang & " and nam=" & nam & " and mancc=N'" & mncc & "'"
        dr = dl.ExeCuteReader(str)
        If dr.Read Then
            stt = dr.GetValue(0)
            dr.Close()
            ' Replace turns a comma decimal separator from the number-to-string conversion into a
            ' dot for the SQL literal, e.g. 1500,5 becomes 1500.5.
            str = "update tbl_congnomua set psno=psno+" & Replace(psno, ",", ".") & ", cuoiky=cuoiky+" & Replace(psno, ",", ".") & " where mancc=N'" & mncc & "' and thang=" & thang & " and nam=" & nam
            dl.ExeCuteNonquery(str)
            str = "select psno from tbl_ctcnmua where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayps & "' and mancc=N'" & mncc & "'"
            dr1 = dl.ExeCuteReader(str)
            If dr1.Read Then
                str = "update tbl_ctcnmua set psno=psno+" & Replace(psno, ",", ".") & " where CONVERT (VARCHAR(10), ngayps, 101)='" & ngayps & "'  and mancc=N'" & mncc & "'"
                dr1.Close()
                dl.ExeCuteNonquery(str)
            Else
                dr1.Close()
                str = "insert into tbl_ctcnmua values(" & thang & "," & nam & ", '" & ngayps & "'," & Replace(psno, ",", ".") & ",0,N'" & mncc & "'," & stt & ")"
                dl.ExeCuteNonquery(str)
            End If
            ' Both deletes cover every supplier, removing rows whose amounts are all zero.
            str = "delete tbl_ctcnmua where psno=0 and psco=0"
            dl.ExeCuteNonquery(str)
            str = "delete tbl_congnomua where psno=0 and psco=0 and dauky=0 and cuoiky=0"
            dl.ExeCuteNonquery(str)
        Else
            dr.Close()
            ' The detail insert below reuses this stt to point at the new summary row.
            stt = dl.MaxStt("tbl_congnomua")
            ' Values are positional, so they must follow the table's column order.
            str = "insert into tbl_congnomua values(" & thang & "," & nam & ",N'" & mncc & "',0," & Replace(psno, ",", ".") & ",0," & Replace(psno, ",", ".") & "," & stt & ")"
            dl.ExeCuteNonquery(str)
            str = "insert into tbl_ctcnmua values(" & thang & "," & nam & ", '" & ngayps & "'," & Replace(psno, ",", ".") & ",0,N'" & mncc & "'," & stt & ")"
            dl.ExeCuteNonquery(str)
        End If
    End Sub

    ''' <summary>
    ''' Returns local time as MM/dd/yyyy HH:mm:ss, padding parts below 10, e.g. 9:05:07 on 3 April
    ''' 2024 gives 04/03/2024 09:05:07.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim chuoi As String
        Dim ngay As String
        Dim thang As String
        Dim hientai As DateTime = DateTime.Now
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
        chuoi = thang & "/" & ngay & "/" & hientai.Year
        If hientai.Hour < 10 Then
            chuoi = chuoi & " 0" & hientai.Hour
        Else
            chuoi = chuoi & " " & hientai.Hour
        End If
        If hientai.Minute < 10 Then
            chuoi = chuoi & ":0" & hientai.Minute
        Else
            chuoi = chuoi & ":" & hientai.Minute
        End If
        If hientai.Second < 10 Then
            chuoi = chuoi & ":0" & hientai.Second
        Else
            chuoi = chuoi & ":" & hientai.Second
        End If
        Return chuoi
    End Function

#End Region
End Class
