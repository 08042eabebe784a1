' Reverses a goods-receipt voucher's effect on stock, then deletes its detail lines. Each detail
' line, with the voucher's VAT, is read and subtracted from the matching tbl_tonkho row for the
' given month and year. Afterwards the detail rows are deleted and empty stock rows are purged.
Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    Private Sub XoaChiTiet(ByVal id As Integer, ByVal thang As Integer, ByVal nam As Integer)
        Dim db As New ClsDuLieu
        Dim giadn As Double
        Dim hd As String
        ' The join pulls VAT from the voucher header so each line's price and amount can be
        ' restored VAT-inclusive.
        Dim ab As String = "SELECT ct.mamh,ct.solo,ct.handung, ct.dg, ct.sl,ct.tt, pn.vat FROM dbo.tbl_ctpNhap AS ct INNER JOIN dbo.tbl_phieunhap AS pn ON ct.id = pn.id WHERE (ct.id = " + CStr(id) + ")"
        Dim rs As SqlClient.SqlDataReader = db.ExeCuteReader(ab)
        Try
        While rs.Read
            Dim ma As String = rs.GetString(0)
            Dim lo As String = rs.GetString(1)
            hd = rs.GetString(2)
            ' Unit price plus VAT, e.g. dg 100 at vat 10 gives 100 + 100*10/100 = 110.
            giadn = rs.GetValue(3) + (rs.GetValue(3) * rs.GetValue(6)) / 100
            Dim sl As Double = CDbl(rs.GetValue(4))
            Dim tt As Double = rs.GetValue(5) + (rs.GetValue(5) * rs.GetValue(6)) / 100
            'update tồn kho theo dơn mua hang
            If ts_tinhgiabinhquan = 1 Then
                ' Commas become dots so decimals written under a comma-decimal culture stay valid
                ' SQL numbers.
                ab = "update tbl_tonkho set nhap=nhap-" + Replace(CStr(sl), ",", ".") + ",tiennhap=tiennhap-" + Replace(CStr(tt), ",", ".") + ", toncuoi=toncuoi-" + Replace(CStr(sl), ",", ".") + ", tientoncuoi=tientoncuoi-" + Replace(CStr(tt), ",", ".") + " where mamh=N'" + Replace(ma, "'", "''") + "' and solo=N'" + Replace(lo, "'", "''") + "' and handung=N'" + Replace(hd, "'", "''") + "' and thang=" + CStr(thang) + " and nam=" + CStr(nam)
            Else
                ' This match also needs dongia, so the stored unit price must equal the
                ' VAT-inclusive giadn.
                ab = "update tbl_tonkho set nhap=nhap-" + Replace(CStr(sl), ",", ".") + ",tiennhap=tiennhap-" + Replace(CStr(tt), ",", ".") + ", toncuoi=toncuoi-" + Replace(CStr(sl), ",", ".") + ", tientoncuoi=tientoncuoi-" + Replace(CStr(tt), ",", ".") + " where mamh=N'" + Replace(ma, "'", "''") + "' and dongia=" + Replace(CStr(giadn), ",", ".") + " and solo=N'" + Replace(lo, "'", "''") + "' and handung=N'" + Replace(hd, "'", "''") + "' and thang=" + CStr(thang) + " and nam=" + CStr(nam)
            End If
            db.ExeCuteNonquery(ab)
        End While
        Finally
            ' Closing in Finally releases the reader even when an update throws.
            rs.Close()
        End Try
        'xóa chi tiet phieu nhap
        ab = "delete from tbl_ctpNhap where id=" + CStr(id)
        db.ExeCuteNonquery(ab)
        ' Deletes every all-zero stock row in the table, for any item or period.
        ab = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0"
        db.ExeCuteNonquery(ab)
    End Sub
End Class
