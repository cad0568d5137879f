Imports System.Text

Public Class SqlGet

    ''' <summary>
    ''' Returns M_SYSTEM rows; with both lists Nothing the whole table comes back unfiltered and
    ''' unordered. For example, where {A = 1, B = 2} with order {A} produces SELECT * FROM M_SYSTEM
    ''' Where  A = 1 And  B = 2 Order By  A .
    ''' </summary>
    Public Shared Function 会社基本マスタ(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        ' The trailing space is what separates the table name from the appended clauses, because
        ' CreateWhere and CreateOrder begin their text without a leading space.
        SelectSQL.Append("SELECT * FROM M_SYSTEM ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))

    End Function


    ''' <summary>
    ''' Follows the same pattern as the other table readers: exceptions from SqlDB.SqlSelect are not
    ''' caught here, unlike in the single-value lookups.
    ''' </summary>
    Public Shared Function 消費税マスタ(Optional ByVal where As List(Of String) = Nothing, _
                           Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_TAX ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))

    End Function

    Public Shared Function 名称設定マスタ(Optional ByVal where As List(Of String) = Nothing, _
                           Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_SETTING ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))

    End Function


    Public Shared Function 名称マスタ(Optional ByVal where As List(Of String) = Nothing, _
                           Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_MEISYO ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))

    End Function


    ''' <summary>
    ''' Returns M_SYAIN rows; the where and order items are inserted as raw SQL text, so column
    ''' names and literals must already be valid SQL for the database.
    ''' </summary>
    Public Shared Function 社員マスタ(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_SYAIN ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))
    End Function


    '*****************************************************************************************
    '　機能：社員名取得
    '　引数：(I)社員コード
    '*****************************************************************************************
    Public Shared Function 社員名称取得(ByVal targetCode As Integer, Optional ByVal NothingReturn As String = "") As String
        Dim ret As String = String.Empty
        Try
            Dim SelectSQL As New System.Text.StringBuilder
            SelectSQL.Append(" SELECT ")
            SelectSQL.Append("    COALESCE(社員名称,'') AS 社員名称")
            ' Rows whose 削除区分 is 9 get the marker text in 削除区分名 and every other value gets an
            ' empty string, while COALESCE turns a null name into an empty one, so the
            ' concatenation below never sees DBNull.
            SelectSQL.Append("   ,CASE WHEN 削除区分 = 9 THEN '【削除】'")
            SelectSQL.Append("    ELSE '' END 削除区分名")

            SelectSQL.Append(" FROM M_SYAIN ")
            ' WHERE 1 = 1 lets every real condition be appended with a leading AND.
            SelectSQL.Append(" WHERE 1 = 1")
            SelectSQL.Append(" AND   社員コード = " & targetCode.ToString)

            Dim dtShain As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
            ' When no employee matches, NothingReturn is returned (empty by default); when several
            ' rows match, only the first is used.
            If dtShain.Rows.Count = 0 Then
                Return NothingReturn
            End If
            ' The marker comes first: with 削除区分 9 and name X the result is 【削除】X, otherwise it is
            ' just X.
            ret = dtShain.Rows(0)("削除区分名").ToString & dtShain.Rows(0)("社員名称").ToString

        Catch ex As Exception
            ' Any failure, such as a connection or SQL error, is reported as this fixed text
            ' instead of an exception, so callers receive it in place of a name.
            ret = "取得エラー"
        Finally

        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Returns M_SIZE rows, filtered and sorted by the optional clause lists.
    ''' </summary>
    Public Shared Function サイズマスタ(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_SIZE ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))
    End Function

    Public Shared Function 得意先マスタ(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_TOKUI ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))
    End Function


    Public Shared Function インフォメーションマスタ(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM M_INFO ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))
    End Function

    ''' <summary>
    ''' Returns T_TORIHIKI rows; 取引明細管理番号取得 below derives the next 管理番号 from this same table.
    ''' </summary>
    Public Shared Function 取引明細テーブル(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM T_TORIHIKI ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))

    End Function

    '*****************************************************************************************
    '　機能：得意先名称取得
    '　引数：(I)得意先コード
    '*****************************************************************************************
    Public Shared Function 得意先名称取得(ByVal targetCode As Integer, Optional ByVal NothingReturn As String = "") As String
        ' Works like 社員名称取得 but against M_TOKUI, keyed by 得意先コード. A hit returns the marker plus
        ' 得意先名, no row returns NothingReturn, and an exception returns the fixed error text.
        Dim ret As String = String.Empty
        Try
            Dim SelectSQL As New System.Text.StringBuilder
            SelectSQL.Append(" SELECT ")
            SelectSQL.Append("    COALESCE(得意先名,'') AS 得意先名")
            SelectSQL.Append("   ,CASE WHEN 削除区分 = 9 THEN '【削除】'")
            SelectSQL.Append("    ELSE '' END 削除区分名")

            SelectSQL.Append(" FROM M_TOKUI ")
            SelectSQL.Append(" WHERE 1 = 1")
            SelectSQL.Append(" AND   得意先コード = " & targetCode.ToString)

            Dim dtShain As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
            If dtShain.Rows.Count = 0 Then
                Return NothingReturn
            End If
            ret = dtShain.Rows(0)("削除区分名").ToString & dtShain.Rows(0)("得意先名").ToString

        Catch ex As Exception
            ret = "取得エラー"
        Finally

        End Try
        Return ret
    End Function

    '*****************************************************************************************
    '　機能：取引明細管理番号最新値取得
    '　引数：(I)区分
    '*****************************************************************************************
    Public Shared Function 取引明細管理番号取得(ByVal targetKbn As Integer) As Long
        ' Starts at 0, which every failure path also returns; a successful read is at least 1
        ' whenever the stored 管理番号 values are non-negative.
        Dim ret As Long = 0
        Try
            Dim SelectSQL As New System.Text.StringBuilder
            SelectSQL.Append(" SELECT ")
            ' The next number is computed per 取引区分 as the largest stored 管理番号 plus one: a maximum
            ' of 41 gives 42, and a 取引区分 with no rows gives 1 through COALESCE.
            SelectSQL.Append("    COALESCE(MAX(管理番号),0) + 1 AS 最新管理番号")

            SelectSQL.Append(" FROM T_TORIHIKI ")
            SelectSQL.Append(" WHERE 1 = 1")
            SelectSQL.Append(" AND   取引区分 = " & targetKbn.ToString)

            Dim dtShain As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
            ' An aggregate without GROUP BY returns one row even when nothing matches, so this
            ' branch only guards against an unexpected empty result.
            If dtShain.Rows.Count = 0 Then
                Return 0
            End If
            ' The database value is converted to Long implicitly on assignment.
            ret = dtShain.Rows(0)("最新管理番号")

        Catch ex As Exception
            ret = 0
        Finally

        End Try
        Return ret
    End Function

    '*****************************************************************************************
    '　機能：名称設定桁数取得
    '　引数：(I)設定対象ID,(O)0:コード,1:名称
    '*****************************************************************************************
    Public Shared Function 名称設定桁数取得(ByVal targetID As Integer, Optional ByVal CodeOrName As Integer = 0) As Integer
        ' Returns 0 when no M_SETTING row matches, when the stored width is null (through
        ' COALESCE), or when the query fails.
        Dim ret As Integer = 0
        Try
            Dim SelectSQL As New System.Text.StringBuilder
            SelectSQL.Append(" SELECT ")
            SelectSQL.Append("    COALESCE(コード桁数,0) AS コード桁数")
            SelectSQL.Append("   ,COALESCE(名称桁数,0)   AS 名称桁数")
            SelectSQL.Append(" FROM M_SETTING ")
            SelectSQL.Append(" WHERE 1 = 1")
            SelectSQL.Append(" AND   区分ＩＤ = " & targetID.ToString)

            Dim dtShain As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
            If dtShain.Rows.Count = 0 Then
                ret = 0
            ElseIf CodeOrName = 0 Then
                ret = dtShain.Rows(0)("コード桁数")
            Else
                ret = dtShain.Rows(0)("名称桁数")
            End If

        Catch ex As Exception
            ret = 0
        Finally

        End Try
        Return ret
    End Function

    '*****************************************************************************************
    '　機能：名称マスタ区分名取得
    '　引数：(I)区分ID
    '*****************************************************************************************
    Public Shared Function 名称マスタ区分名称(ByVal targetCode As Integer, Optional ByVal NothingReturn As String = "") As String
        ' Has the same shape as 社員名称取得, but is keyed on 区分ＩＤコード of M_MEISYO and returns 区分名称 with
        ' the deletion marker prefixed.
        Dim ret As String = String.Empty
        Try
            Dim SelectSQL As New System.Text.StringBuilder
            SelectSQL.Append(" SELECT ")
            SelectSQL.Append("    COALESCE(区分名称,'') AS 区分名称")
            SelectSQL.Append("   ,CASE WHEN 削除区分 = 9 THEN '【削除】'")
            SelectSQL.Append("    ELSE '' END 削除区分名")
            SelectSQL.Append(" FROM M_MEISYO ")
            SelectSQL.Append(" WHERE 1 = 1")
            SelectSQL.Append(" AND    区分ＩＤコード = " & targetCode.ToString)

            Dim dtShain As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
            If dtShain.Rows.Count = 0 Then
                Return NothingReturn
            End If
            ret = dtShain.Rows(0)("削除区分名").ToString & dtShain.Rows(0)("区分名称").ToString

        Catch ex As Exception
            ret = "取得エラー"
        Finally

        End Try
        Return ret
    End Function


    Public Shared Function 発注書テーブル(Optional ByVal where As List(Of String) = Nothing, _
                               Optional ByVal order As List(Of String) = Nothing) As DataTable
        Dim SelectSQL As New System.Text.StringBuilder
        SelectSQL.Append("SELECT * FROM T_HACHU ")
        Return SqlDB.SqlSelect(SelectSQL.ToString & CreateWhere(where) & CreateOrder(order))

    End Function

    '*****************************************************************************************
    '　機能：発注書管理番号最新値取得
    '*****************************************************************************************
    Public Shared Function 発注書管理番号取得() As Long
        Dim ret As Long = 0
        Try
            Dim SelectSQL As New System.Text.StringBuilder
            SelectSQL.Append(" SELECT ")
            ' There is no filter beyond WHERE 1 = 1, so the number is the largest 発注管理番号 in the
            ' whole table plus one. An empty T_HACHU gives 1, and 0 comes back only from the
            ' failure paths.
            SelectSQL.Append("    COALESCE(MAX(発注管理番号),0) + 1 AS 最新管理番号")
            SelectSQL.Append(" FROM T_HACHU ")
            SelectSQL.Append(" WHERE 1 = 1")

            Dim dtShain As DataTable = SqlDB.SqlSelect(SelectSQL.ToString)
            If dtShain.Rows.Count = 0 Then
                Return 0
            End If
            ret = dtShain.Rows(0)("最新管理番号")

        Catch ex As Exception
            ret = 0
        Finally

        End Try
        Return ret
    End Function

    Public Shared Function CreateWhere(ByVal where As List(Of String)) As String
        ' A Nothing list returns an empty string, and so does an empty list, because the loop
        ' below never runs.
        If where Is Nothing = True Then Return String.Empty

        Dim stb As New System.Text.StringBuilder
        For i As Integer = 0 To where.Count - 1
            ' The first condition opens the clause with Where and each later one is joined with
            ' And, so a caller's OR alternatives need their own parentheses to keep their meaning.
            ' Each item is appended verbatim between spaces.
            If i = 0 Then
                stb.Append("Where ")
                stb.Append(" " & where(i) & " ")
            Else
                stb.Append("And ")
                stb.Append(" " & where(i) & " ")
            End If
        Next
        Return stb.ToString
    End Function

    Public Shared Function CreateOrder(ByVal order As List(Of String)) As String
        ' Nothing or an empty list yields an empty string, which leaves the query unordered.
        If order Is Nothing = True Then Return String.Empty

        Dim stb As New System.Text.StringBuilder
        For i As Integer = 0 To order.Count - 1
            ' The first key follows Order By and later keys are comma-separated; items may carry
            ' ASC or DESC. For {A, B DESC} the output is Order By  A  ,B DESC .
            If i = 0 Then
                stb.Append("Order By ")
                stb.Append(" " & order(i) & " ")
            Else
                stb.Append(" ," & order(i) & " ")
            End If
        Next
        Return stb.ToString
    End Function

End Class
