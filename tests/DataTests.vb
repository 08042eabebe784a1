' The data layer the whole program stands on: connecting, codes, passwords and settings (ClsDuLieu over the
' SQL Server stand-in and the database from src/Database).
Public Class DataTests
    Public Sub New()
        Support.Init()
    End Sub

    <Fact> Public Sub CheckConnectRefusesAWrongPasswordAndAcceptsGoodDetails()
        Dim saved = connectstring
        Dim cls As New ClsDuLieu
        Assert.False(cls.CheckConnect(Server, TestDb, SqlUser, "wrong"))
        Assert.Equal(saved, connectstring)
        Assert.True(cls.CheckConnect(Server, TestDb, SqlUser, SqlPass))
    End Sub
End Class
