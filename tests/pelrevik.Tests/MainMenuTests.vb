Imports System.IO
Imports pelrevik

''' <summary>
''' Drives the main menu after a real login. Each test seeds rows, and sometimes a menu file,
''' straight into the database, then inspects the form inside the callback that Login runs while the
''' menu is open. Group buttons expand into sub-panels, items host their screens in pnlMain, and the
''' header and notice box are filled from the database at login. Seeded notices and files are
''' removed after use so other tests start without them.
''' </summary>
Public Class MainMenuTests

    ''' <summary>
    ''' Replaces any employee with this code, who then logs in as "user" plus the code with password
    ''' "pw". The stored menu type is 40400000 + menuType, so menuType 1 gives 40400001.
    ''' </summary>
    Private Shared Sub Employee(code As Integer, menuType As Integer)
        Db.Exec("DELETE FROM M_SYAIN WHERE 社員コード = @p0", code)
        Db.Exec("INSERT INTO M_SYAIN (削除区分, 社員コード, 社員名称, ログインＩＤ, パスワード, メニュー種類) VALUES (0, @p0, @p1, @p2, 'pw', @p3)", code, "社員" & code, "user" & code, 40400000 + menuType)
    End Sub

    <Fact>
    Public Sub SideMenuOpensOneGroupAtATime()
        Employee(911, 1)
        Assert.Empty(Login("user911", "pw", Sub(m)
            Dim menu As Panel = Find(Of Panel)(m, "pnlMenu")
            Dim first As Button = Find(Of Button)(menu, "MENU00"), second As Button = Find(Of Button)(menu, "MENU01")
            Assert.Equal({"取引", "マスタ", "設定"}, {first.Text.Trim, second.Text.Trim, Find(Of Button)(menu, "MENU02").Text.Trim})
            Dim top As Integer = second.Top

            ' Opening a group inserts its sub-panel below the button and pushes the next group
            ' button down by exactly the sub-panel's height.
            first.PerformClick()
            Dim items As Control = Find(Of Panel)(menu, "subPanelMENU00")
            Assert.Equal({"Excel取込", "取込データ編集", "発注書作成", "本社用データ生成"}, items.Controls.Cast(Of Control).Select(Function(b) b.Text.Trim))
            Assert.Equal(top + items.Height, second.Top)

            ' Opening another group first removes the open sub-panel, so the second button returns
            ' to its original top before its own seven items appear.
            second.PerformClick()
            Assert.False(menu.Controls.ContainsKey("subPanelMENU00"))
            Assert.Equal(top, second.Top)
            Assert.Equal(7, Find(Of Panel)(menu, "subPanelMENU01").Controls.Count)

            ' A second click on the group that is already open closes it instead of reopening it.
            second.PerformClick()
            Assert.False(menu.Controls.ContainsKey("subPanelMENU01"))
        End Sub))
    End Sub

    <Fact>
    Public Sub HeaderAndNoticesOfToday()
        ' Notice dates are stored as yyyyMMdd integers, so the ranges below are built by integer
        ' arithmetic on this value.
        Dim today As Integer = CInt(Now.ToString("yyyyMMdd"))
        Db.Exec("DELETE FROM M_INFO")
        For i As Integer = 1 To 6
            ' Notices 1 to 6 all cover today: notice i ends on today + i - 1, and notice 6 starts
            ' today. Each holds a "{}" marker. The menu is expected to list five of them, without
            ' notice 6.
            Db.Exec("INSERT INTO M_INFO (削除区分, 行番号, 適用開始日付, 適用終了日付, 内容) VALUES (0, @p0, @p1, @p2, @p3)", i, today - If(i = 6, 0, 1), today + i - 1, "お知らせ" & i & "{}続き")
        Next
        ' Notice 7 began and ended yesterday, so it falls outside today's range.
        Db.Exec("INSERT INTO M_INFO (削除区分, 行番号, 適用開始日付, 適用終了日付, 内容) VALUES (0, 7, @p0, @p0, '期限切れ')", today - 1)
        Dim info As String = Nothing, header As String = Nothing
        Assert.Empty(Login("admin", "admin++", Sub(m)
            info = Find(Of Control)(m, "txt_Info").Text
            header = String.Join("|", {"lblMyDb", "lblMyUpdateTime", "lblCompany", "lblPcName", "lblUser"}.Select(Function(n) Find(Of Label)(m, n).Text))
        End Sub))
        ' The notices are deleted before the assertions, so a failing assertion leaves none
        ' behind.
        Db.Exec("DELETE FROM M_INFO")

        Dim lines As String() = info.Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(10, lines.Length)   ' five notices, each broken once by "{}"
        ' The first line is the start date in brackets, formatted with "0000/00/00" from the
        ' integer (20250306 becomes 【2025/03/06】), followed by the text before "{}". The text
        ' after the marker becomes the next line.
        Assert.Equal("【" & (today - 1).ToString("0000/00/00") & "】お知らせ1", lines(0))
        Assert.Equal("続き", lines(1).Trim)
        Assert.DoesNotContain("お知らせ6", info)
        Assert.DoesNotContain("期限切れ", info)
        ' The labels are joined with "|" in this order. The pattern pins the connection name and
        ' the administrator name, and allows any timestamp, company and machine name.
        Assert.Matches("^接 続 先 名：pelrevik\|最終更新日時：\d{4}年\d\d月\d\d日 .*\|会 社 名：.*\|コンピュータ名：.+\|ログイン利用者：システム管理者$", header)
    End Sub

    <Fact>
    Public Sub MissingMenuFileAndUnknownScreenAreReported()
        ' For menu type 7, Login returns the menu-setting message and no group button is built.
        Employee(917, 7)
        Assert.Equal({"メニュ設定が取得できません。"}, Login("user917", "pw", Sub(m) Assert.False(Find(Of Panel)(m, "pnlMenu").Controls.ContainsKey("MENU00"))))

        Employee(918, 8)
        ' A menu file for type 8 is written beside the application, named by the type number. Its
        ' only item points at NOSUCH, and clicking it reports the item name and that no program is
        ' registered.
        Dim menuFile As String = Path.Combine(Application.StartupPath, "pelrevik_menu8.xml")
        File.WriteAllText(menuFile, "<MAINMENU><APP><G TITLE=""試験,03""><ITEM>未登録,SHOW,0,NOSUCH</ITEM></G></APP></MAINMENU>")
        Try
            Dim texts As List(Of String) = Login("user918", "pw", Sub(m)
                Find(Of Button)(m, "MENU00").PerformClick()
                CType(Find(Of Panel)(m, "subPanelMENU00").Controls(0), Button).PerformClick()
            End Sub)
            Assert.Equal("アプリケーション名：未登録" & vbCrLf & "プログラムが登録されていません", texts.Single())
        Finally
            ' Deleting the file even on failure leaves type 8 without a menu file for later runs.
            File.Delete(menuFile)
        End Try
    End Sub

    <Fact>
    Public Sub ExitButtonEndsTheMenu()
        Dim closedByExit As Boolean = False
        Assert.Empty(Login("admin", "admin++", Sub(m)
            Find(Of Button)(m, "btn_Close").PerformClick()
            ' The exit button disposes the menu form, which is read here while the callback still
            ' holds it.
            closedByExit = m.IsDisposed
        End Sub))
        Assert.True(closedByExit)
    End Sub

    <Fact>
    Public Sub ItemOpensItsScreenInTheMainPanelAndTheLogoClosesIt()
        Dim hosted As New List(Of String)
        Assert.Empty(Login("admin", "admin++", Sub(m)
            Dim main As Panel = Find(Of Panel)(m, "pnlMain")
            Dim screens As Func(Of String) = Function() String.Join(",", main.Controls.OfType(Of Form).Select(Function(f) f.Name))
            Find(Of Button)(m, "MENU01").PerformClick()
            Dim items As Control = Find(Of Panel)(m, "subPanelMENU01")
            ' Items 1 and 6 of the master group open MSE901 and MSE994. The second replaces the
            ' first in pnlMain, so each read holds a single name.
            CType(items.Controls(1), Button).PerformClick()
            hosted.Add(screens())
            CType(items.Controls(6), Button).PerformClick()
            hosted.Add(screens())
            ' OnClick is protected, so it is invoked through reflection to click the logo panel.
            ' DoEvents lets the hosted screen close before pnlMain is read again.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Panel)(m, "pnlLogo"), {EventArgs.Empty})
            Application.DoEvents()
            hosted.Add(screens())
        End Sub))
        Assert.Equal({"MSE901", "MSE994", ""}, hosted)
    End Sub

End Class
