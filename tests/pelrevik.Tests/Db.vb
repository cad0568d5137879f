Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

''' <summary>A test's own rows, put in and read back through parameterized SQL, on the database that pelrevik_conf.xml names.</summary>
Public Module Db

    ''' <summary>
    ''' Returns the row count that ExecuteNonQuery reports, so INSERT and DELETE callers get how
    ''' many rows they touched.
    ''' </summary>
    Public Function Exec(sql As String, ParamArray values() As Object) As Integer
        Return Run(sql, values, Function(cmd) cmd.ExecuteNonQuery())
    End Function

    ''' <summary>
    ''' The adapter fills the whole result set into memory while the command is still open, so the
    ''' returned table stays usable after Run has closed the connection.
    ''' </summary>
    Public Function Query(sql As String, ParamArray values() As Object) As DataTable
        Return Run(sql, values, Function(cmd)
                                    Dim table As New DataTable
                                    Using adapter As New SqlDataAdapter(cmd)
                                        adapter.Fill(table)
                                    End Using
                                    Return table
                                End Function)
    End Function

    ''' <summary>
    ''' Reads the config file and opens a fresh connection on every call. Each call is therefore
    ''' independent of the program's own connection. The work delegate runs inside both Using
    ''' blocks, so anything it returns must not need the connection afterwards.
    ''' </summary>
    Private Function Run(Of T)(sql As String, values() As Object, work As Func(Of SqlCommand, T)) As T
        Dim conf As New XmlDocument
        conf.Load(Path.Combine(Application.StartupPath, "pelrevik_conf.xml"))
        Dim c As XmlNode = conf.SelectSingleNode("/AppConf/DataBaseConf")
        Using cn As New SqlConnection($"Server={c("ServerName").InnerText};User ID={c("ConnUserID").InnerText};Password={c("ConnPassWord").InnerText};Initial Catalog={c("DataBaseName").InnerText}")
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    ' The i-th value is bound as @p{i}, and SQL may use the same name more than
                    ' once. A Nothing value is sent as DBNull, because SqlClient treats a
                    ' parameter whose Value is Nothing as not supplied.
                    cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                Next
                Return work(cmd)
            End Using
        End Using
    End Function

End Module
