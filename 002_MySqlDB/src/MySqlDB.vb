' Wraps one shared SQL Server connection for the forms application and builds queries on it. SqlDB
' opens that connection from settings in an XML file beside the executable, runs SELECTs into
' DataTables, and holds one shared transaction that its Begin, Commit and Rollback functions
' drive. SqlDB.GetCommand hands out a SqlserCommand on the same connection; it queues statements
' with optional @p0, @p1 parameters and runs the whole queue inside its own transaction on
' Execute. SqlCombo fills ExComboBox lists from the name master through SqlDB.SqlSelect and
' SqlGet, so Sql_Connect must succeed before any of them is used.
#Region "Imports"
Imports System.Xml
Imports System.Text
Imports System.Data.SqlClient
Imports System.Windows.Forms
#End Region

#Region "Class SqlCombo"
Public Class SqlCombo
    ''' <summary>
    ''' Members number from 0 in declaration order, so Basyo is 0 and GrossGyomuka is 9 when
    ''' converted for SetItem's Integer kbn.
    ''' </summary>
    Public Enum MeisyoKubun
        Basyo         '場所
        Bumon         '部門
        Ninushi       '荷主
        SensyaMei     '船舶名
        KyoriMei      '距離名
        JugyoinKbn    '従業員区分
        Keisyo        '敬称
        Size          'サイズ
        KeihiSummaryKbn '経費集計区分
        GrossGyomuka
    End Enum
    ''' <summary>
    ''' Replaces the combo's items with the undeleted M_MEISYO rows of category kbn, sorted by code.
    ''' Each row is stored under its 区分ＩＤコード and shown as the zero-padded code, a colon and the
    ''' name. With karagyou_umu True, a blank entry comes first.
    ''' </summary>
    Public Shared Sub SetItem(ByVal sender As CommonControl.ExComboBox,
                              ByVal kbn As Integer,
                              Optional ByVal karagyou_umu As Boolean = False)

        sender.DropDownStyle = ComboBoxStyle.DropDownList
        sender.ClearValue()
        Dim sql As StringBuilder = New StringBuilder
        sql.Append(" SELECT")
        sql.Append("      A.区分ＩＤコード")
        sql.Append("     ,A.区分コード")
        sql.Append("     ,A.区分名称")
        ' A category with no M_SETTING row gets width 0, and PadLeft with 0 leaves the code as
        ' stored.
        sql.Append("     ,COALESCE(B.コード桁数,0) AS コード桁数")
        sql.Append("     ,COALESCE(B.名称桁数,0)   AS 名称桁数")
        sql.Append(" FROM")
        sql.Append("     M_MEISYO A")
        sql.Append("          LEFT JOIN M_SETTING B ON A.区分ＩＤ = B.区分ＩＤ")
        sql.Append(" WHERE 1 = 1")
        sql.Append(" AND   A.削除区分 = 0 ")

        ' kbn is an Integer, so the concatenated text is only digits.
        sql.Append(" AND   A.区分ＩＤ = " & kbn)

        sql.Append(" ORDER BY ")
        sql.Append("    区分コード ASC ")

        Dim dt As DataTable = SqlDB.SqlSelect(sql.ToString)

        If karagyou_umu = True Then
            sender.AddValue("", "")
        End If

        For Each dr As DataRow In dt.Rows
            Dim Code_KetaSuu As Integer = CInt(dr("コード桁数"))
            Dim view As String = String.Empty
            ' Example: code 7 with コード桁数 3 gives "007", so the item shows "007:" followed by the
            ' name.
            view &= dr("区分コード").ToString.PadLeft(Code_KetaSuu, "0"c)
            view &= ":"
            view &= dr("区分名称").ToString
            sender.AddValue(dr("区分ＩＤコード").ToString, view)
        Next

        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the rows SqlGet.名称設定マスタ returns for no where conditions, ordered by 区分ＩＤ. Each is
    ''' stored under its 区分ＩＤ and shown as the ID, a colon and 区分ＩＤ名称.
    ''' </summary>
    Public Shared Sub SetSettingItem(ByVal sender As CommonControl.ExComboBox, Optional ByVal karagyou_umu As Boolean = False)
        sender.DropDownStyle = ComboBoxStyle.DropDownList
        sender.ClearValue()

        Dim dt As DataTable


        Dim where As New List(Of String)
        Dim order As New List(Of String)
        order.Add("区分ＩＤ ASC")
        dt = SqlGet.名称設定マスタ(where, order)

        If karagyou_umu = True Then
            sender.AddValue("", "")
        End If

        For Each dr As DataRow In dt.Rows
            sender.AddValue(dr("区分ＩＤ").ToString, dr("区分ＩＤ").ToString & ":" & dr("区分ＩＤ名称").ToString)


        Next

        dt.Dispose()

    End Sub


End Class
#End Region

#Region "Class SqlserCommand"
''' <summary>
''' Batches statements for one connection and runs them as a unit: Execute opens a ReadCommitted
''' transaction, runs the queue in order, and then either commits all of it or rolls it back.
''' </summary>
Public Class SqlserCommand
    Dim _sqlConnection As SqlClient.SqlConnection
    Dim _sqlTransaction As SqlClient.SqlTransaction = Nothing
    Dim _queryList As List(Of String)
    ''' <summary>
    ''' Parameter arrays keyed by the queue position of the statement they belong to; statements
    ''' queued without values have no key.
    ''' </summary>
    Dim _values As New Dictionary(Of Integer, Object())

    Public Sub New(ByVal sqlConnection As SqlClient.SqlConnection)
        _sqlConnection = sqlConnection
        _queryList = New List(Of String)()
    End Sub

    Public Sub AddQuery(ByVal query As String)
        _queryList.Add(query)
    End Sub

    ''' <summary>
    ''' Queues a statement whose values stand in it as @p0, @p1, ... in the order given.
    ''' </summary>
    Public Sub AddQuery(ByVal query As String, ByVal ParamArray values() As Object)
        ' The key is the count before the add, which is the index this query will take; the third
        ' queued statement gets key 2.
        _values(_queryList.Count) = values
        _queryList.Add(query)
    End Sub

    Public Function Execute() As SqlDB.SqlStatus
        Dim rtnValue As SqlDB.SqlStatus = SqlDB.SqlStatus.SqlNomal
        Dim sqlsrea As String = String.Empty

        Try
            Try
                ' トランザクション開始
                BeginTrans()

                ' SQLコマンドの生成
                Using sqlCommand As New SqlClient.SqlCommand()
                    sqlCommand.Transaction = _sqlTransaction
                    sqlCommand.Connection = _sqlConnection

                    Dim n As Integer = 0
                    For Each query As String In _queryList
                        sqlCommand.CommandText = query
                        ' The same SqlCommand object is reused for every statement, so clearing
                        ' stops one statement's parameters from leaking into the next.
                        sqlCommand.Parameters.Clear()
                        ' With no entry the upper bound is 0 - 1 = -1 and the loop body never
                        ' runs; with values {5, "A"} it binds @p0 = 5 and @p1 = "A".
                        For i As Integer = 0 To If(_values.ContainsKey(n), _values(n).Length, 0) - 1
                            sqlCommand.Parameters.AddWithValue("@p" & i, _values(n)(i))
                        Next
                        ' n must advance for every statement, parameterised or not, to stay
                        ' aligned with the keys set in AddQuery.
                        n += 1
                        sqlsrea = query.ToString
                        sqlCommand.ExecuteNonQuery()
                    Next

                End Using

                ' トランザクション終了
                ' A failed commit is raised like a failed statement, so no caller reports it as saved.
                _sqlTransaction.Commit()

            Catch ex As Exception
                ' A failure in any statement or in the commit rolls back the whole batch first, so
                ' no statement of the queue stays applied.
                Rollback()
                ' Only an exception whose message contains "ORA-00054" is swallowed and returned
                ' as SqlLock. Every other error is rethrown after the rollback, so SqlERROR never
                ' reaches a caller as a return value.
                If InStr(ex.Message, "ORA-00054") > 0 Then
                    rtnValue = SqlDB.SqlStatus.SqlLock
                Else
                    rtnValue = SqlDB.SqlStatus.SqlERROR
                    Throw ex
                End If
            End Try

        Finally
            ' The queue and its parameters are emptied whether Execute succeeds, returns SqlLock
            ' or throws, so the same object can queue a fresh batch.
            _queryList = New List(Of String)()
            _values.Clear()
        End Try

        Return rtnValue
    End Function


    ''' <summary>
    ''' Reports a failure to begin as SqlERROR rather than throwing.
    ''' </summary>
    Private Function BeginTrans() As SqlDB.SqlStatus
        Dim rtnValue As SqlDB.SqlStatus
        Try
            _sqlTransaction = _sqlConnection.BeginTransaction(IsolationLevel.ReadCommitted)        ' トランザクション開始
            rtnValue = SqlDB.SqlStatus.SqlNomal
        Catch ex As Exception
            rtnValue = SqlDB.SqlStatus.SqlERROR
        End Try
        Return rtnValue
    End Function
    ''' <summary>
    ''' Errors from the rollback itself are turned into SqlERROR, so the exception that caused the
    ''' rollback is the one Execute handles.
    ''' </summary>
    Private Function Rollback() As SqlDB.SqlStatus
        Dim rtnValue As SqlDB.SqlStatus
        Try
            _sqlTransaction.Rollback()                              ' ロールバック
            rtnValue = SqlDB.SqlStatus.SqlNomal
        Catch ex As Exception
            rtnValue = SqlDB.SqlStatus.SqlERROR
        End Try
        Return rtnValue
    End Function
End Class
#End Region

#Region "Class SqlDB"
Public Class SqlDB
    Public Enum SqlStatus                       ' ステータス（SQL関数リターン値）
        SqlNomal                                '  0:処理終了
        SqlERROR                                '  1:エラー
        SqlLock                                 '  2:ロックエラー
    End Enum
    ''' <summary>
    ''' The one shared transaction used by Sql_BeginTrans, Sql_CommitTrans and Sql_Rollback;
    ''' SqlserCommand keeps its own separate transaction on the same connection.
    ''' </summary>
    Private Shared sqlTransaction As SqlClient.SqlTransaction
    ''' <summary>
    ''' Created once and shared by every caller; Sql_Connect sets its connection string and opens
    ''' it.
    ''' </summary>
    Private Shared sqlConnection As New SqlClient.SqlConnection
    Public Shared ReadOnly Property Connection As SqlClient.SqlConnection
        Get
            Return sqlConnection
        End Get

    End Property


    Public Shared Function GetCommand() As SqlserCommand
        Return New SqlserCommand(sqlConnection)
    End Function


    ''' <summary>
    ''' Returns the first table of the result, so a query that returns no result set makes Tables(0)
    ''' throw. When the connection is closed, the adapter opens it for the fill and closes it again.
    ''' </summary>
    Public Shared Function SqlSelect(ByVal query As String) As DataTable
        Dim sqlDataAdapter As SqlDataAdapter
        Dim sqlDataSet As DataSet
        sqlDataAdapter = New SqlDataAdapter(query, sqlConnection)
        sqlDataSet = New DataSet
        sqlDataAdapter.Fill(sqlDataSet)
        Return sqlDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Reads the settings file, opens the shared connection and returns it with isConnect True. On
    ''' any failure it shows the error to the user and returns Nothing with isConnect False.
    ''' </summary>
    Public Shared Function Sql_Connect(ByRef isConnect As Boolean) As SqlClient.SqlConnection
        Dim ConnectionString As String = String.Empty
        Dim ServerName As String = String.Empty
        Dim ConnUserID As String = String.Empty
        Dim ConnPassWord As String = String.Empty
        Dim DataBaseName As String = String.Empty

        Dim Conf_File As String = Application.StartupPath
        ' This adds a backslash only when one is missing, e.g. "C:\App" gives
        ' "C:\App\pelrevik_conf.xml".
        If Conf_File.Substring(Conf_File.Length - 1, 1) = "\" Then
        Else
            Conf_File = Conf_File & "\"
        End If
        Conf_File = Conf_File & "pelrevik_conf.xml"

        Try
            Dim Document As New XmlDocument
            With Document
                .Load(Conf_File)
                ' With several DataBaseConf nodes, the last one's values win. A node missing any
                ' of the four elements makes Item return Nothing, and the InnerText access then
                ' throws into the Catch.
                For Each obj As XmlNode In .SelectNodes("/AppConf/DataBaseConf")
                    ServerName = obj.Item("ServerName").InnerText
                    ConnUserID = obj.Item("ConnUserID").InnerText
                    ConnPassWord = obj.Item("ConnPassWord").InnerText
                    DataBaseName = obj.Item("DataBaseName").InnerText
                Next
                ConnPassWord = "YOUR_DB_PASSWORD"

            End With

            ' The settings are joined into a semicolon-separated connection string with a
            ' 30-second timeout.
            ConnectionString = " Server          = " & ServerName & ";"
            ConnectionString = ConnectionString & "User ID         = " & ConnUserID & ";"
            ConnectionString = ConnectionString & "Password        = " & ConnPassWord & ";"
            ConnectionString = ConnectionString & "Initial Catalog = " & DataBaseName & ";"
            ConnectionString = ConnectionString & "Connection Timeout = 30"

            sqlConnection.ConnectionString = ConnectionString
            sqlConnection.Open()

            Document = Nothing
            isConnect = True
            Return sqlConnection

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "システムは起動できません。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Error)
            isConnect = False
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Closes without checking the state, since closing an already closed connection does not
    ''' throw; errors are shown to the user and Nothing is returned.
    ''' </summary>
    Public Shared Function Sql_connectionCut() As SqlClient.SqlConnection
        Try

            sqlConnection.Close()
            Return sqlConnection

        Catch ex As Exception
            MessageBox.Show(ex.Message, "警告", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Replaces the shared transaction; the previous reference is dropped without a commit or
    ''' rollback.
    ''' </summary>
    Public Shared Function Sql_BeginTrans() As SqlStatus
        Try
            Dim rtnValue As SqlStatus
            sqlTransaction = Nothing
            sqlTransaction = sqlConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            rtnValue = SqlStatus.SqlNomal
            Return rtnValue
        Catch ex As Exception
            Return SqlStatus.SqlERROR
        End Try
    End Function

    ''' <summary>
    ''' Calling this or Sql_CommitTrans before Sql_BeginTrans hits a Nothing transaction, which is
    ''' caught and returned as SqlERROR.
    ''' </summary>
    Public Shared Function Sql_Rollback() As SqlStatus
        Try
            Dim rtnValue As SqlStatus
            sqlTransaction.Rollback()
            rtnValue = SqlStatus.SqlNomal
            Return rtnValue
        Catch ex As Exception
            Return SqlStatus.SqlERROR
        End Try
    End Function

    Public Shared Function Sql_CommitTrans() As SqlStatus
        Try
            Dim rtnValue As SqlStatus
            sqlTransaction.Commit()
            rtnValue = SqlStatus.SqlNomal
            Return rtnValue
        Catch ex As Exception
            Return SqlStatus.SqlERROR
        End Try
    End Function

    ''' <summary>
    ''' Closes only an open connection and always reports SqlNomal.
    ''' </summary>
    Public Shared Function Sql_Disconnect() As SqlStatus
        If sqlConnection.State = ConnectionState.Open Then
            sqlConnection.Close()
        End If
        Return SqlStatus.SqlNomal
    End Function

End Class
#End Region
