Imports pelrevik

''' <summary>
''' Logs in through the login screen as the shipped administrator, as a newly inserted employee and
''' with bad input. Each test checks the texts that Login returns, which are empty on success, and
''' reads the opened main menu through a callback. Each employee test deletes its own code first, so
''' reruns insert cleanly.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub AdministratorLogsInAndSeesCompanyName()
        Db.Exec("UPDATE M_SYSTEM SET 会社名称 = @p0 WHERE 会社コード = 1", "ペルレヴィク商事")
        Dim header As String = Nothing
        Assert.Empty(Login("admin", "admin++", Sub(m) header = Find(Of Label)(m, "lblUser").Text & "|" & Find(Of Label)(m, "lblCompany").Text))
        Assert.Contains("システム管理者", header)
        Assert.Contains("ペルレヴィク商事", header)
        Assert.Equal(ConnectionState.Closed, MySqlDB.SqlDB.Connection.State)   ' closing the menu disconnected
    End Sub

    <Fact>
    Public Sub EmployeeLogsInWithOwnPassword()
        Db.Exec("DELETE FROM M_SYAIN WHERE 社員コード = 901")
        ' The menu type 40400001 is the value MastersTests saves for menu type 1.
        Db.Exec("INSERT INTO M_SYAIN (削除区分, 社員コード, 社員名称, ログインＩＤ, パスワード, メニュー種類) VALUES (0, 901, @p0, @p1, @p2, 40400001)", "山田太郎", "yamada", "pw901")
        Dim user As String = Nothing
        Assert.Empty(Login("yamada", "pw901", Sub(m) user = Find(Of Label)(m, "lblUser").Text))
        Assert.Contains("山田太郎", user)
    End Sub

    <Fact>
    Public Sub WrongInputIsRefusedAndTheWindowStays()
        Db.Exec("DELETE FROM M_SYAIN WHERE 社員コード = 902")
        Db.Exec("INSERT INTO M_SYAIN (削除区分, 社員コード, 社員名称, ログインＩＤ, パスワード, メニュー種類) VALUES (0, 902, @p0, @p1, @p2, 40400001)", "佐藤花子", "sato", "pw902")
        ' Any attempt that reaches the menu fails the test, so each of the three must stop with
        ' exactly the one message asserted.
        Dim never As Action(Of frmMainMenu) = Sub(m) Assert.Fail("menu opened")
        Assert.Equal({"ユーザIDは必須項目です。"}, Login(" ", "x", never))
        Assert.Equal({"パスワードが一致しません。"}, Login("sato", "wrong", never))
        Assert.Equal({"ユーザーIDが存在しません。"}, Login("nobody", "x", never))
    End Sub

End Class
