Imports FormLauncher
Imports MySqlDB
Imports MyInfo
Imports MyUtility
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports MyMessage

''' <summary>
''' Login form: it loads colors and the admin password from the ini file, opens the database
''' connection, and checks the typed ID and password against either the fixed admin account or the
''' employee master. On success it fills Launcher.UserInfo, hides itself while the main menu runs
''' modally, and closes afterward. The connection opened on load is released only in FormClosed, so
''' a failed connect and a finished menu both end by calling Close.
''' </summary>
Public Class frmLogin
    'システム管理者ID
    Const ADMIN_USERID As String = "admin"
    'システム管理者パスワード（iniファイルから取得、未設定時は管理者ログイン不可）
    Private _adminPasswd As String = ""
    'カラー情報
    Private _colorInfo As ColorInfo

    'フォームロード
    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ---------------------------------------------------------------------------------------
        ' 【引数】 なし
        ' 【戻値】 なし
        ' 【機能】 フォームロード
        ' ---------------------------------------------------------------------------------------

        ' フォーム選択
        Me.Activate()

        'iniファイルからカラー背景色情報を取得
        GetIniInfo()

        'カラー設定を結び付け
        Launcher.ColorInfo = _colorInfo

        'システム情報クラスのインスタンスを作成
        Launcher.MySystem = New MySystem

        'ユーザー情報クラスのインスタンスを作成
        Launcher.UserInfo = New UserInfo

        'データベース接続
        Dim bRet As Boolean = False
        ' bRet starts False and is read only after this call, so any outcome that leaves it False
        ' is treated as a failed connection.
        SqlDB.Sql_Connect(bRet)
        ' On failure the form closes before it is ever shown, and FormClosed still runs
        ' Sql_Disconnect.
        If Not bRet Then
            'ログインフォームを閉じる
            Me.Close()
            ' Close does not end this handler, so Exit Sub stops it here; any step added below
            ' would otherwise run after a failed connection.
            Exit Sub
        End If

    End Sub

    ' ---------------------------------------------------------------------------
    ' フォームOFF処理
    ' ---------------------------------------------------------------------------
    Private Sub frmLogin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' DB切断
        SqlDB.Sql_Disconnect()

    End Sub

    ' ---------------------------------------------------------------------------
    'iniファイルからカラー情報を取得
    ' ---------------------------------------------------------------------------
    Private Sub GetIniInfo()

        'ファイルパス取得
        Dim strFilePath As String = Application.StartupPath

        ''最後の１文字を取得
        If strFilePath.Substring(strFilePath.Length - 1, 1) = "\" Then
            'すでに\の場合
        Else
            '\を追加
            strFilePath = strFilePath & "\"
        End If
        'ファイル名付加
        strFilePath = strFilePath & "pelrevik.ini"

        'システム管理者パスワード取得
        _adminPasswd = Ini.GetIniString(strFilePath, "ADMIN", "PassWord")

        'カラー情報取得
        _colorInfo = New ColorInfo

        'LabelDefaultColor
        _colorInfo.LabelDefaultColor = Ini.GetCommonColor(strFilePath, "COLOR", "LabelDefaultColor", False)
        'InputDefaultColor
        _colorInfo.InputDefaultColor = Ini.GetCommonColor(strFilePath, "COLOR", "InputDefaultColor", False)
        'InputFocusColor
        _colorInfo.InputFocusColor = Ini.GetCommonColor(strFilePath, "COLOR", "InputFocusColor", False)
        'InputErrorColor
        _colorInfo.InputErrorColor = Ini.GetCommonColor(strFilePath, "COLOR", "InputErrorColor", False)
        'MeisaiColorWhite
        _colorInfo.MeisaiColorWhite = Ini.GetCommonColor(strFilePath, "COLOR", "MeisaiColorWhite", False)
        'MeisaiColorYellow
        _colorInfo.MeisaiColorYellow = Ini.GetCommonColor(strFilePath, "COLOR", "MeisaiColorYellow", False)
        'MeisaiColorBlue
        _colorInfo.MeisaiColorBlue = Ini.GetCommonColor(strFilePath, "COLOR", "MeisaiColorBlue", False)
        'MeisaiColorGreen
        _colorInfo.MeisaiColorGreen = Ini.GetCommonColor(strFilePath, "COLOR", "MeisaiColorGreen", False)
        'MeisaiColorRed
        _colorInfo.MeisaiColorRed = Ini.GetCommonColor(strFilePath, "COLOR", "MeisaiColorRed", False)
    End Sub

    ' ---------------------------------------------------------------------------
    '  [ログイン]ボタンクリック
    ' ---------------------------------------------------------------------------
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        ' ---------------------------------------------------------------------------------------
        ' 【引数】 なし
        ' 【戻値】 なし
        ' 【機能】 [ログイン]ボタンクリック
        ' ---------------------------------------------------------------------------------------
        '未入力時
        If txtLoginCode.Text.Trim.Equals("") Then
            ' An ID made only of spaces counts as empty because the text is trimmed before the
            ' check.
            MessageManager.CustomMsg("ユーザIDは必須項目です。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            txtLoginCode.Focus()
            ' Returning here leaves UserInfo unchanged and keeps the form open for another try.
            Exit Sub
        End If

        '管理者ユーザー
        If txtLoginCode.Text.Equals(ADMIN_USERID) AndAlso _adminPasswd <> "" AndAlso txtPassWord.Text.Equals(_adminPasswd) Then

            'ユーザー情報に管理者用情報を設定する
            Launcher.UserInfo.LoginCode = "9999"
            ' The admin branch fills UserInfo with fixed values instead of a database row. It is
            ' reached only when the ini password is non-empty and both the ID and the password
            ' match exactly, without trimming.
            Launcher.UserInfo.LoginNM = "システム管理者"
            ' Eight digits, the same width the employee branch produces by padding.
            Launcher.UserInfo.LoginMenuNo = "40499999"
            'システム情報クラスに値を設定
            Dim dtShain As DataTable = SqlGet.会社基本マスタ(Nothing, Nothing)
            ' Both branches load the company master with no conditions and pass it to SetData
            ' before the menu opens.
            Call MySystem.SetData(dtShain)
        Else
            'データ取得（ログインコード条件のみ）
            Dim dt As New DataTable
            Dim listWhere As New List(Of String)
            ' Index of the matched row; it stays 0 until a password match sets it.
            Dim i As Integer = 0

            ' Doubling single quotes keeps the typed ID inside the quoted literal, e.g. O'Neil
            ' becomes 'O''Neil'. The ID is trimmed here, unlike in the admin check.
            listWhere.Add(" ログインＩＤ = '" & txtLoginCode.Text.ToString.Trim.Replace("'", "''") & "'")

            dt = SqlGet.社員マスタ(listWhere, Nothing)

            ' Zero rows means the ID is unknown; one or more rows go on to the password check.
            If dt.Rows.Count <> 0 Then
                'パスワードの一致確認
                Dim blflg As Boolean = False

                ' Several rows can share one login ID, and the first row whose password matches
                ' wins.
                For ic As Integer = 0 To dt.Rows.Count - 1
                    ' Both the stored and the typed passwords are trimmed, so spaces around either
                    ' one do not affect the match.
                    If dt.Rows(ic)("パスワード").ToString.Trim = txtPassWord.Text.ToString.Trim Then
                        i = ic
                        blflg = True
                        Exit For
                    End If
                Next

                ' No row matched, so the ID exists but the password differs; focus returns to the
                ' password box for a retry.
                If Not blflg Then
                    MessageManager.CustomMsg("パスワードが一致しません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                    txtPassWord.Focus()
                    Exit Sub
                End If

            Else
                ' Unknown ID: focus goes back to the ID box and UserInfo is left untouched.
                MessageManager.CustomMsg("ユーザーIDが存在しません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                txtLoginCode.Focus()
                Exit Sub
            End If

            'ユーザー情報に取得した値を設定する
            Launcher.UserInfo.LoginCode = dt.Rows(i)("社員コード").ToString()
            ' These reads use row i, the row matched in the loop, not necessarily the first row.
            Launcher.UserInfo.LoginNM = dt.Rows(i)("社員名称").ToString()
            ' The menu type is converted to an integer and left-padded with zeros to eight
            ' characters, e.g. 4 becomes "00000004" and 404 becomes "00000404".
            Launcher.UserInfo.LoginMenuNo = CInt(MyUtility.clsUtil.nz(dt.Rows(i)("メニュー種類"), 0)).ToString().PadLeft(8, "0"c)
            'システム情報クラスに値を設定
            Dim dtShain As DataTable = SqlGet.会社基本マスタ(Nothing, Nothing)
            ' After this the form hides, and frmMainMenu.ShowDialog blocks until the menu closes.
            ' Me.Close then fires FormClosed, which disconnects the database.
            Call MySystem.SetData(dtShain)
        End If

        'ログインフォームを非表示にする
        Me.Hide()

        'メインメニューを表示する
        My.Forms.frmMainMenu.ShowDialog()

        'ログインフォームを閉じる
        Me.Close()

    End Sub

    ' ---------------------------------------------------------------------------
    '  フォームShown処理
    ' ---------------------------------------------------------------------------
    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' ---------------------------------------------------------------------------------------
        ' 【引数】 なし
        ' 【戻値】 なし
        ' 【機能】 フォームShown処理
        ' ---------------------------------------------------------------------------------------
        'ログインコードにフォーカス
        txtLoginCode.Focus()

    End Sub

    ' ---------------------------------------------------------------------------
    '  [ユーザーID]テキストボックスキーダウン処理
    ' ---------------------------------------------------------------------------
    Private Sub txtLoginCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLoginCode.KeyDown
        ' ---------------------------------------------------------------------------------------
        ' 【引数】 なし
        ' 【戻値】 なし
        ' 【機能】 [ユーザーID]テキストボックスキーダウン処理
        ' ---------------------------------------------------------------------------------------
        'エンターキー
        If e.KeyCode = Keys.Enter Then
            ' Enter in the ID box moves to the password box instead of submitting.
            txtPassWord.Focus()
        End If

    End Sub

    ' ---------------------------------------------------------------------------
    '  [パスワード]テキストボックスキーダウン処理
    ' ---------------------------------------------------------------------------
    Private Sub txtPassWord_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassWord.KeyDown
        ' ---------------------------------------------------------------------------------------
        ' 【引数】 なし
        ' 【戻値】 なし
        ' 【機能】 [パスワード]テキストボックスキーダウン処理
        ' ---------------------------------------------------------------------------------------
        'エンターキー
        If e.KeyCode = Keys.Enter Then
            ' Enter in the password box runs the same login path as the button. Passing Nothing
            ' works because the handler never reads sender or e.
            btnLogin_Click(Nothing, Nothing)
        End If

    End Sub

End Class
