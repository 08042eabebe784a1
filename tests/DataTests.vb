' The data layer the whole program stands on: connecting, writing and reading through ClsDuLieu (over the
' SQL Server stand-in and the database from src/Database), next codes and numbers, passwords.
Public Class DataTests
    Public Sub New()
        Support.Init()
    End Sub

    <Fact> Public Sub CheckConnectRefusesAWrongPasswordAndAcceptsGoodDetails()
        Dim saved = connectstring
        Dim cls As New ClsDuLieu
        Assert.False(cls.CheckConnect(Server, TestDb, SqlUser, "wrong"))
        Assert.Equal(saved, connectstring)
        Assert.False(cls.CheckConnect(Server, "no_such_db", SqlUser, SqlPass))
        Assert.True(cls.CheckConnect(Server, TestDb, SqlUser, SqlPass))
    End Sub

    ' A log row written the way the forms write it (month-first date text, N'' text, positional insert) reads
    ' back through the T-SQL the forms use: bracketed aliases, TOP, CONVERT styles 101/103, a range ending at
    ' '… 23:59:59 PM', and a 0/1 flag compared as a number.
    <Fact> Public Sub WriteThenReadKeepsDatesTextBracketsAndFlags()
        Dim cls As New ClsDuLieu
        cls.ExeCuteNonquery("insert into tbl_nhatky values('03/05/2024 10:20:30','ZDATA',N'Thêm mặt hàng',N'cũ',N'mới')")
        Using r = cls.ExeCuteReader("SELECT TOP 1 ngayps AS [Ngày thao tác], CONVERT(VARCHAR(10), ngayps, 103) AS [Ngày], " &
                                    "CONVERT(VARCHAR(10), ngayps, 101) AS d101, thaotac + N' - ' + noidungmoi AS [Nội dung] FROM dbo.tbl_nhatky " &
                                    "WHERE taikhoan = N'zdata' AND ngayps BETWEEN '03/05/2024 00:00:00 AM' AND '03/05/2024 23:59:59 PM'")
            Assert.True(r.Read())
            Assert.Equal(New DateTime(2024, 3, 5, 10, 20, 30), r.GetDateTime(0))
            Assert.Equal("05/03/2024", r("Ngày"))
            Assert.Equal("03/05/2024", r("d101"))
            Assert.Equal("Thêm mặt hàng - mới", r.GetString(3))
        End Using
        cls.ExeCuteNonquery("insert into tbl_bophan values(N'ZD001',N'Phòng thử',1)")
        Assert.Equal("Phòng thử", Scalar("select tenbp from tbl_bophan where mabp='ZD001' and macdinh=1"))
        Assert.Equal(1, Scalar("select count(*) from tbl_bophan where mabp=N'zd001' and macdinh<>0"))
    End Sub

    <Fact> Public Sub NextCodesFollowTheLargestExistingNumber()
        Dim cls As New ClsDuLieu
        cls.ExeCuteNonquery("insert into tbl_bophan values(N'ZD99990',N'Phòng cuối',1)")
        Assert.Equal("99991", cls.NextId("tbl_bophan", "mabp", 5))
        Assert.Equal("0000099991", cls.NextId("tbl_bophan", "mabp", 10))
        Dim stt = cls.MaxStt("tbl_menu")
        Assert.Equal(CInt(Scalar("select max(stt) from tbl_menu")) + 1, stt)
    End Sub

    <Fact> Public Sub PasswordsRoundTripAndBadTextDecryptsToNothing()
        Dim cls As New ClsDuLieu
        Dim e = cls.Encrypt("Mật khẩu 123")
        Assert.NotEqual("Mật khẩu 123", e)
        Assert.Equal("Mật khẩu 123", cls.Decrypt(e))
        Assert.Equal("admin", cls.Decrypt(CStr(Scalar("select matkhau from tbl_nhanvien where taikhoan='admin'"))))
        Assert.Equal("", cls.Decrypt("not base64 at all"))
    End Sub
End Class
