' Opens a search form chosen by the search type given to the constructor. Callers set the Param
' properties first, then call ShowForm, which packs them into a Hashtable and hands it to the
' form. FormLauncher then shows the form. When that launch returns True, the form's selection
' results are copied back into IsSelect, ReturnValue, ReturnValue2, ReturnName and SelectCount. A
' partial section adds a helper that checks whether a row with a given ID exists in the name
' settings master through SqlGet.
Imports MySqlDB

Public Class SearchManager

    Public Enum eSearchType
        '検索サービス郡
        SearchMeisyo = 1        '名称検索
        SearchSize = 2          'サイズ検索
        SearchTokui = 3           '得意先
        SearchSyain = 4         '社員検索

        SearchHacchu = 11       '発注データ検索
        SearchTorihiki = 12     '取引先検索

    End Enum
    ''' <summary>
    ''' Passed to the form unchanged under the key "Category"; an empty string by default.
    ''' </summary>
    Private _category As String = String.Empty
    Public Property ParamCategory() As String
        Get
            Return _category
        End Get
        Set(ByVal value As String)
            _category = value
        End Set
    End Property

    '複数選択
    '1.可　0.不可
    Private _IsMultiple As Boolean = False
    ''' <summary>
    ''' ShowForm sends this to the form as the string "1" or "0", not as a Boolean.
    ''' </summary>
    Public Property ParamIsMultiple() As Boolean
        Get
            Return _IsMultiple
        End Get
        Set(ByVal value As Boolean)
            _IsMultiple = value
        End Set
    End Property


    '社員検索処理♯１　ここから　↓↓↓
    'プロパティ一覧
    Public Property ParamCondition() As String
        Get
            Return _condition
        End Get
        Set(ByVal value As String)
            _condition = value
        End Set
    End Property
    Private _condition As String = String.Empty

    Public Property ParamFormId() As String
        Get
            Return _formid
        End Get
        Set(ByVal value As String)
            _formid = value
        End Set
    End Property
    Private _formid As String = String.Empty

    ''' <summary>
    ''' The list reference itself goes into the parameter table, so Nothing is passed through when
    ''' no presets were set.
    ''' </summary>
    Public Property PresetValue() As List(Of String)
        Get
            Return _presetValue
        End Get
        Set(ByVal value As List(Of String))
            _presetValue = value
        End Set
    End Property
    Private _presetValue As List(Of String) = Nothing

    Public Property IsSelect() As Boolean
        Get
            Return _IsSelect
        End Get
        Set(ByVal value As Boolean)
            _IsSelect = value
        End Set
    End Property
    Private _IsSelect As Boolean = False

    ''' <summary>
    ''' The result properties stay Nothing until a launch returns True. After a launch that returns
    ''' False, values from an earlier call are kept.
    ''' </summary>
    Public Property ReturnValue() As ArrayList
        Get
            Return _returnValue
        End Get
        Set(ByVal value As ArrayList)
            _returnValue = value
        End Set
    End Property
    Private _returnValue As ArrayList = Nothing

    Public Property ReturnValue2() As ArrayList
        Get
            Return _returnValue2
        End Get
        Set(ByVal value As ArrayList)
            _returnValue2 = value
        End Set
    End Property
    Private _returnValue2 As ArrayList = Nothing

    Public Property ReturnName() As ArrayList
        Get
            Return _returnName
        End Get
        Set(ByVal value As ArrayList)
            _returnName = value
        End Set
    End Property
    Private _returnName As ArrayList = Nothing

    Public Property SelectCount() As Integer
        Get
            Return _SelectCount
        End Get
        Set(ByVal value As Integer)
            _SelectCount = value
        End Set
    End Property
    Private _SelectCount As Integer = 0

    Private Property SearchType() As eSearchType
        Get
            Return _searchType
        End Get
        Set(ByVal value As eSearchType)
            _searchType = value
        End Set
    End Property
    ''' <summary>
    ''' Set only by the constructor, so one instance always opens the same kind of form.
    ''' </summary>
    Private _searchType As eSearchType

    '社員検索処理#1 ここまで
    Public Sub New(ByVal Type As eSearchType)
        SearchType = Type
    End Sub

    ''' <summary>
    ''' 呼び出し元のプロパティにセットされている値に基づき検索サービスを起動する
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ShowForm(Optional ByVal TargetForm As CommonForm.SearchForm = Nothing) As Boolean

        '引数データの構築
        Dim prm As New Hashtable
        prm.Add("Category", ParamCategory)

        Select Case ParamIsMultiple
            Case True
                prm.Add("IsMultiple", "1")
            Case False
                prm.Add("IsMultiple", "0")
        End Select

        prm.Add("Condition", ParamCondition)
        prm.Add("FormId", ParamFormId)

        ' The form reads these keys: Category, IsMultiple, Condition, FormId and PresetValue.
        prm.Add("PresetValue", PresetValue)

        ' A form passed in by the caller is used whatever the search type; a new form matching the
        ' type is created only when none was passed.
        Select Case SearchType
            ' 構築済み起動先フォームの生成
            Case eSearchType.SearchMeisyo
                If TargetForm Is Nothing Then TargetForm = New frmSearchMeisyo
            Case eSearchType.SearchSize
                If TargetForm Is Nothing Then TargetForm = New frmSearchSize
            Case eSearchType.SearchTokui
                If TargetForm Is Nothing Then TargetForm = New frmSearchTokui
            Case eSearchType.SearchSyain
                If TargetForm Is Nothing Then TargetForm = New frmSearchSyain
            Case eSearchType.SearchHacchu
                If TargetForm Is Nothing Then TargetForm = New frmSearchHacchu
            Case eSearchType.SearchTorihiki
                If TargetForm Is Nothing Then TargetForm = New frmSearchTorihiki
        End Select

        TargetForm.Param = prm

        '検索サービスを起動
        If FormLauncher.Launcher.ShowSearchForm(TargetForm) Then

            ' Reached only when the launcher reports True; otherwise the previous result values
            ' remain.
            IsSelect = TargetForm.IsSelect
            ReturnValue = TargetForm.SearchValue
            ReturnValue2 = TargetForm.SearchValue2
            ReturnName = TargetForm.SearchName
            SelectCount = TargetForm.SelectCount

        End If

        ' Returns True on every path, so callers must read IsSelect to tell whether anything was
        ' chosen.
        Return True
    End Function
End Class

#Region " Helper "
''' <summary>
''' 名称チェック処理
''' </summary>
''' <remarks></remarks>
Partial Public Class SearchManager
    ''' <summary>
    ''' Asks SqlGet for the 区分ＩＤ column with a condition built by joining the ID text directly, e.g.
    ''' ID "5" gives "区分ＩＤ = 5". It returns True when at least one row comes back.
    ''' </summary>
    Private Function IsExistMeisyo(ByVal ID As String) As Boolean

        Dim f1 As New List(Of String)
        f1.Add("区分ＩＤ")

        Dim dt2 As New List(Of String)
        dt2.Add("区分ＩＤ = " & ID)

        Dim dt As DataTable = SqlGet.名称設定マスタ(dt2, f1)

        If dt.Rows.Count() = 0 Then
            Return False
        End If

        Return True
    End Function
End Class
#End Region
