Imports System.Reflection
Public Class TmpDebug11
    <Fact>
    Public Sub LoadEdit()
        Dim login As New pelrevik.frmLogin
        login.Show() : login.Hide()
        Try
            For Each t In {GetType(pelrevik.MSE102_EDIT), GetType(pelrevik.MSE102_SELEDIT)}
                Dim f As Form = CType(Activator.CreateInstance(t), Form)
                Try
                    t.GetMethod("Form_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                Catch ex As Exception
                    IO.File.AppendAllText("/tmp/i11/dbg.txt", t.Name & ": " & ex.InnerException.ToString() & vbLf)
                End Try
            Next
        Finally
            login.Close()
        End Try
    End Sub
End Class
