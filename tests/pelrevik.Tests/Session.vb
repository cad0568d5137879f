Imports FormLauncher
Imports MyInfo
Imports MySqlDB
Imports pelrevik

''' <summary>Logs in through frmLogin's own controls and finds controls by name, as a user would reach them.</summary>
Public Module Session

    Public Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    ' Logs in through frmLogin's own controls; the main menu that opens is read and closed by read.
    Public Function Login(id As String, password As String, read As Action(Of frmMainMenu)) As List(Of String)
        Dim menuSeen As Boolean = False
        Using answered As New Dialogs()
            answered.OnForm(Of frmMainMenu)(Sub(m)
                                                menuSeen = True
                                                Try
                                                    read(m)
                                                Finally
                                                    m.Close()
                                                End Try
                                            End Sub)
            MySqlDB.SqlDB.Sql_Disconnect()   ' as at the program's start, whatever a test before left open
            Dim form As New frmLogin
            form.Show()
            Find(Of Control)(form, "txtLoginCode").Text = id
            Find(Of Control)(form, "txtPassWord").Text = password
            Find(Of Button)(form, "btnLogin").PerformClick()
            Application.DoEvents()
            Assert.Equal(menuSeen, form.IsDisposed)
            If Not form.IsDisposed Then form.Close()
            Return answered.Texts
        End Using
    End Function

    ' Opens a screen in a panel as the main menu does, with the login context frmLogin sets.
    Public Function OpenScreen(Of T As CommonForm.BaseForm)(screen As T) As T
        If Launcher.ColorInfo Is Nothing Then Launcher.ColorInfo = New ColorInfo
        Launcher.MySystem = New MySystem
        Launcher.UserInfo = New UserInfo
        If SqlDB.Connection.State <> ConnectionState.Open Then SqlDB.Sql_Connect(True)
        Dim host As New Form With {.Width = 1200, .Height = 900}
        Dim pnl As New Panel With {.Dock = DockStyle.Fill}
        host.Controls.Add(pnl)
        host.Show()
        Launcher.ShowFormMenu(screen, host, pnl, 0)
        Application.DoEvents()
        Return screen
    End Function

End Module
