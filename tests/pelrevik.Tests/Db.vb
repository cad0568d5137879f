Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

''' <summary>Puts a test's own rows in through parameterized SQL, on the database that pelrevik_conf.xml names.</summary>
Public Module Db

    Public Function Exec(sql As String, ParamArray values() As Object) As Integer
        Dim conf As New XmlDocument
        conf.Load(Path.Combine(Application.StartupPath, "pelrevik_conf.xml"))
        Dim c As XmlNode = conf.SelectSingleNode("/AppConf/DataBaseConf")
        Using cn As New SqlConnection($"Server={c("ServerName").InnerText};User ID={c("ConnUserID").InnerText};Password={c("ConnPassWord").InnerText};Initial Catalog={c("DataBaseName").InnerText}")
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

End Module
