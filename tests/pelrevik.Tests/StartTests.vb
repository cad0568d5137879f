Imports System.IO
Imports System.Text.RegularExpressions
Imports FormLauncher

Public Class StartTests

    Private Shared ReadOnly ConfFile As String = Path.Combine(Application.StartupPath, "pelrevik_conf.xml")

    <Fact>
    Public Sub LoginWindowWithoutDatabaseSaysSoAndCloses()
        Dim saved As String = File.ReadAllText(ConfFile)
        File.WriteAllText(ConfFile, Regex.Replace(saved, "<ServerName>.*</ServerName>", "<ServerName>127.0.0.1,9</ServerName>"))
        Try
            Using answers As New Dialogs()
                Dim login As New pelrevik.frmLogin
                login.Show()
                Application.DoEvents()

                Assert.True(login.IsDisposed)
                Assert.EndsWith("システムは起動できません。", answers.Texts.Single())
                ' The colours are expected to be set even though login failed and closed.
                Assert.Equal(Color.FromArgb(255, 255, 192), Launcher.ColorInfo.InputFocusColor)
            End Using
        Finally
            ' Restores the file inside Finally so that later tests read the real server setting
            ' even when an assertion above fails.
            File.WriteAllText(ConfFile, saved)
        End Try
    End Sub

End Class
