Namespace My
    Partial Class MyApplication
        '
        'スプラッシュウインドを最低どのぐらい表示するか
        '
        Protected Overrides Function OnInitialize(commandLineArgs As Global.System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            ' The splash screen stays up for at least 1000 ms (one second), even when the main
            ' form is ready sooner.
            Me.MinimumSplashScreenDisplayTime = 1000

            ' The base result is returned unchanged; if it were False, the application would stop
            ' before the main form is created.
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        ''' <summary>
        ''' Set in MyApplication_Startup; the message-box helpers and the file routines read
        ''' ProductName and GetStartupPath from it, so they must not run before Startup.
        ''' </summary>
        Private _ssform As SplashForm

        '
        '現在のMacアドレス
        '
        Public _currentMacAddress As New List(Of String)

        '
        'susugiライセンスInfo
        '
        Private Structure SsgLic
            Public Network As String '登録Network
            Public MacAddress As String '登録Macアドレス
            Public LimitDate As String 'ライセンス有効期限
            Public AuthDate As String '認証期限
        End Structure
        ''' <summary>
        ''' Filled by ReadFile and written back by WriteFile; Authentication and GetLicenseInfo send
        ''' its MacAddress, so ReadFile has to run first for them to send a value.
        ''' </summary>
        Private _ssgLic As SsgLic

        '
        'ライセンスWebAPI
        '
        Const FILE_NAME As String = "ssg.lic"
        Const PASS_WORD As String = "YOUR_LICENSE_PASSWORD"
        Const ACTIV_URL As String = "http://license.example/susugi/Activation.php"
        Const AUTHE_URL As String = "http://license.example/susugi/Authentication.php"
        Const LICEN_URL As String = "http://license.example/susugi/LicenseInfo.php"

        '
        'INFOメッセージ表示
        '
        Private Sub ShowInfoMessage(msg As String)
            ' DefaultDesktopOnly lets the box show while only the splash form exists, without
            ' needing an owner window.
            MessageBox.Show(msg, _ssform.ProductName, _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information, _
                MessageBoxDefaultButton.Button1, _
                MessageBoxOptions.DefaultDesktopOnly)
        End Sub

        '
        'エラーメッセージ表示
        '
        Private Sub ShowErrorMessage(msg As String)
            MessageBox.Show(msg, _ssform.ProductName, _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, _
                MessageBoxOptions.DefaultDesktopOnly)
        End Sub

        '
        '確認メッセージを表示
        '
        Private Function ShowMessageDialog(msg As String) As DialogResult
            ' Button2 is the default button, so pressing Enter answers No.
            Return MessageBox.Show(msg, _ssform.ProductName, _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2, _
                MessageBoxOptions.DefaultDesktopOnly)
        End Function

        ''' <summary>
        ''' Runs while the splash is shown; the cast assumes the project's splash screen is a
        ''' SplashForm, otherwise an InvalidCastException is thrown.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            'スプラッシュ値設定
            _ssform = CType(Me.SplashScreen, SplashForm)

            'サーバー認証
            _ssform.SetMessage("ライセンス認証中...")

            ' Nothing runs between the two SetMessage calls, so this text replaces the previous
            ' one at once.
            _ssform.SetMessage("ただいま起動中です。" + vbCrLf + "しばらくお待ちください。")
            ' This pause adds to the startup time; the minimum from OnInitialize still applies.
            System.Threading.Thread.Sleep(500)
        End Sub

        '
        'アクティベーション
        '
        Private Function Activation() As Boolean
            Const MSG_OK As String = "OK"

            Dim gotStr = False

            '送信
            Dim data As New Specialized.NameValueCollection
            ' Only the first address that GetCurrentMacAddress collected is sent, so the list must
            ' hold at least one entry; this line is outside the Try, so an empty list raises out
            ' of Activation.
            data.Add("macaddress", _currentMacAddress(0))
            data.Add("computer", My.Computer.Name)
            data.Add("owner", frmActivation.txtOwner.Text)
            data.Add("tanto", frmActivation.txtTanto.Text)
            data.Add("tel", frmActivation.txtTel.Text)
            data.Add("email", frmActivation.txtEmail.Text)
            ' Any network or server failure is swallowed here, and the method then returns False
            ' just as for a refused activation.
            Try
                'POST
                Dim resData As Byte() = Nothing
                Using wCli As New Net.WebClient
                    resData = wCli.UploadValues(ACTIV_URL, data)
                End Using

                Dim resStr As String = System.Text.Encoding.UTF8.GetString(resData)

                ' The reply must equal "OK" exactly and is case-sensitive, so "OK" followed by a
                ' newline, or a leading BOM, counts as failure.
                If resStr = MSG_OK Then
                    gotStr = True
                End If
            Catch ex As Exception
            End Try

            Return gotStr
        End Function

        '
        'ライセンス情報取得
        '
        Private Function GetLicenseInfo() As String
            Dim gotStr As String = String.Empty

            '送信
            Dim data As New Specialized.NameValueCollection
            data.Add("macaddress", _ssgLic.MacAddress)
            Try
                'POST
                Dim resData As Byte() = Nothing
                Using wCli As New Net.WebClient
                    resData = wCli.UploadValues(LICEN_URL, data)
                End Using

                ' An empty string is returned both on failure and on an empty reply, so callers
                ' can't tell the two apart.
                gotStr = System.Text.Encoding.UTF8.GetString(resData)
            Catch ex As Exception
            End Try

            Return gotStr
        End Function

        '
        'サーバー認証
        '
        Private Function Authentication() As Boolean
            Const MSG_OK As String = "OK"

            Dim gotStr = False

            '送信
            Dim data As New Specialized.NameValueCollection
            data.Add("macaddress", _ssgLic.MacAddress)

            Try
                'POST
                Dim resData As Byte() = Nothing
                Using wCli As New Net.WebClient
                    resData = wCli.UploadValues(AUTHE_URL, data)
                End Using

                Dim resStr As String = System.Text.Encoding.UTF8.GetString(resData)

                ' Same exact-match rule as Activation: only a body of exactly "OK" authenticates.
                If resStr = MSG_OK Then
                    gotStr = True
                End If
            Catch ex As Exception
            End Try

            Return gotStr
        End Function

        '
        'Rijndael暗号化
        '
        Private Function EncryptString(ByVal sourceString As String) As String
            'RijndaelManagedオブジェクトを作成
            Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

            'パスワードから共有キーと初期化ベクタを作成
            'デフォルトは128ビットのキー(16バイト)と128ビットのIV(16バイト)
            Dim key() As Byte = Nothing, iv() As Byte = Nothing
            ' RijndaelManaged defaults to a 256-bit key and a 128-bit block, so this derives 32
            ' key bytes and 16 IV bytes; the mode (CBC) and padding (PKCS7) stay at their
            ' defaults.
            GenerateKeyFromPassword(PASS_WORD, rijndael.KeySize, key, rijndael.BlockSize, iv)
            rijndael.Key = key
            rijndael.IV = iv

            '文字列をバイト型配列に変換
            Dim strBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sourceString)

            '対称暗号化オブジェクトの作成
            Dim encryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateEncryptor()

            '文字列をバイト型配列を暗号化する
            Dim encBytes As Byte() = encryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)

            'リソースを解放する
            encryptor.Dispose()

            'Base64で文字列に変更し、結果を返す
            Return System.Convert.ToBase64String(encBytes)
        End Function

        '
        'Rijndael復号化
        '
        Private Function DecryptString(ByVal sourceString As String) As String
            'RijndaelManagedオブジェクトを作成
            Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

            'パスワードから共有キーと初期化ベクタを作成
            'デフォルトは128ビットのキー(16バイト)と128ビットのIV(16バイト)
            Dim key() As Byte = Nothing, iv() As Byte = Nothing
            ' The key and IV are derived exactly as in EncryptString, from the same password and
            ' salt, so a file written by WriteFile can be decrypted here; a malformed or foreign
            ' file fails with FormatException or CryptographicException.
            GenerateKeyFromPassword(PASS_WORD, rijndael.KeySize, key, rijndael.BlockSize, iv)
            rijndael.Key = key
            rijndael.IV = iv

            'Base64で文字列をバイト型配列に変換する
            Dim strBytes As Byte() = System.Convert.FromBase64String(sourceString)

            '対称暗号化オブジェクトの作成
            Dim decryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor()

            'バイト型配列を復号化する
            Dim decBytes As Byte() = decryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)

            'リソースを解放する
            decryptor.Dispose()

            '文字列に変換して返す
            Return System.Text.Encoding.UTF8.GetString(decBytes)
        End Function

        '
        'keyとiv値をパスワードから生成
        '
        Private Sub GenerateKeyFromPassword(ByVal password As String, _
            ByVal keySize As Integer, ByRef key() As Byte, _
            ByVal blockSize As Integer, ByRef iv() As Byte)
            'パスワードから共有キーと初期化ベクタを作成
            'saltを決める
            Dim salt As Byte() = System.Text.Encoding.UTF8.GetBytes("saltは必ず8バイト以上")
            'Rfc2898DeriveBytesオブジェクトを作成する
            '反復処理回数は1000回以上を推奨
            Dim deriveBytes As New System.Security.Cryptography.Rfc2898DeriveBytes(password, salt)
            ' Rfc2898DeriveBytes also uses 1000 iterations by default; changing this would make
            ' existing license files unreadable.
            deriveBytes.IterationCount = 1000
            '共有キーと初期化ベクタを生成する
            'keySizeとblockSizeはビット数なので、8で割ってバイト数に変更
            key = deriveBytes.GetBytes(keySize \ 8)
            ' Both come from one derived byte stream: the first keySize/8 bytes become the key and
            ' the next blockSize/8 bytes become the IV. Because the salt is fixed, the same text
            ' always encrypts to the same output.
            iv = deriveBytes.GetBytes(blockSize \ 8)
        End Sub

        '
        '暗号化ライセンスファイルを読む
        '
        Private Function ReadFile() As Boolean
            Try
                ' The content is Base64, which is plain ASCII, so the Shift_JIS encoding does not
                ' change what is read.
                Dim sr As New System.IO.StreamReader(
                _ssform.GetStartupPath() + "\" + FILE_NAME,
                    System.Text.Encoding.GetEncoding("shift_jis"))

                ' WriteFile ends each line with CrLf, so after splitting on Cr, every part except
                ' the first starts with Lf, which Trim removes; the final part is just Lf, so it
                ' trims to an empty tag that matches no Case.
                Dim lics As String() = DecryptString(sr.ReadToEnd()).Split(ControlChars.Cr)
                sr.Close()

                For i = 0 To lics.Length - 1
                    ' Only the text between the first and second colon is kept, so a value that
                    ' itself contains a colon is cut short; a tagged line with no colon would
                    ' throw, which the Catch turns into False.
                    Dim ls As String() = lics(i).Split(":"c)
                    Dim tag As String = ls(0).Trim()

                    Select Case tag
                        Case "Network" : _ssgLic.Network = ls(1).Trim()
                        Case "MacAddress" : _ssgLic.MacAddress = ls(1).Trim()
                        Case "LimitDate" : _ssgLic.LimitDate = ls(1).Trim()
                        Case "AuthDate" : _ssgLic.AuthDate = ls(1).Trim()
                    End Select
                Next
            Catch ex As Exception
                'メッセージ表示処理は省略
                'メッセージボックスを表示する場合は。Application.DoEvents()が必要
                Return False
            End Try

            ' Tags missing from the file leave those fields at their earlier values, and the
            ' method still reports success.
            Return True
        End Function

        '
        '暗号化ライセンスファイルを書く
        '
        Private Sub WriteFile()
            ' False overwrites any existing file instead of appending to it.
            Dim sw As New System.IO.StreamWriter(
                _ssform.GetStartupPath() + "\" + FILE_NAME, False,
                System.Text.Encoding.GetEncoding("shift_jis"))
            ' In VB, a field that is still Nothing concatenates as an empty string, so it is
            ' written as an empty value and read back as an empty value.
            Dim s As String = _
                "Network:" + _ssgLic.Network + vbCrLf + _
                "MacAddress:" + _ssgLic.MacAddress + vbCrLf + _
                "LimitDate:" + _ssgLic.LimitDate + vbCrLf + _
                "AuthDate:" + _ssgLic.AuthDate + vbCrLf
            sw.Write(EncryptString(s))
            sw.Close()
        End Sub

        '
        '現在のMacアドレスを取得
        '
        Private Sub GetCurrentMacAddress()
            ' The list is appended to and never cleared, so calling this twice duplicates entries;
            ' interfaces come in the order GetAllNetworkInterfaces returns them.
            Dim nis() As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            For Each ni As Net.NetworkInformation.NetworkInterface In nis
                'ネットワークが有効の場合Cureentに追加
                If ni.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up Then
                    ' PhysicalAddress.ToString gives hex digits without separators; an active
                    ' interface with no hardware address, such as loopback, adds an empty string.
                    _currentMacAddress.Add(ni.GetPhysicalAddress().ToString)
                End If
            Next
        End Sub

    End Class
End Namespace
