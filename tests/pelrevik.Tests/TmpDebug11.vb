Public Class TmpDebug11
    <Fact>
    Public Sub LoadEdit()
        Dim login As New pelrevik.frmLogin
        login.Show() : login.Hide()
        Try
            For Each t In {GetType(pelrevik.MSE102_EDIT), GetType(pelrevik.MSE102_SELEDIT)}
                Using d As New Dialogs()
                    Dim f As Form = CType(Activator.CreateInstance(t), Form)
                    AddHandler Application.ThreadException, Sub(s, e) IO.File.AppendAllText("/tmp/i11/dbg.txt", "TE " & e.Exception.ToString() & vbLf)
                    Try
                        f.Show()
                        Application.DoEvents()
                    Catch ex As Exception
                        IO.File.AppendAllText("/tmp/i11/dbg.txt", t.Name & ": " & ex.ToString() & vbLf)
                    End Try
                    IO.File.AppendAllText("/tmp/i11/dbg.txt", t.Name & " texts: " & String.Join("|", d.Texts) & " idx=" & f.Controls.Find("txt_IndexNo", True)(0).Text & vbLf)
                    f.Close()
                End Using
            Next
        Finally
            login.Close()
        End Try
    End Sub
End Class
