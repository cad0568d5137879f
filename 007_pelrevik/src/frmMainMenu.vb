' Builds a side menu from an XML file picked at load time from the logged-in user, then opens
' forms from this assembly inside pnlMain when a sub-menu button is clicked. Load collects the
' exported BaseForm subclasses into _formList and loads _xmlDoc; Me_FromLoading then creates one
' main button per child of /MAINMENU/APP, each tagged with its menu node after GetMenuNode has
' pruned it. Clicking a main button toggles a sub-panel below it and moves the later main buttons
' by the panel's height. Clicking a sub button looks up a form type by name or starts a link.
' _xmlDoc must be loaded before GetRootNode or any menu code runs.
Imports System.Reflection
Imports System.Drawing
Imports MyInfo
Imports System.Xml
Imports CommonForm
Imports CommonControl
Imports FormLauncher
Imports MySqlDB
Imports MyMessage

Public Class frmMainMenu

#Region "フォーム定数"

#End Region

#Region "フォーム変数"

    Private _colorInfo As MyInfo.ColorInfo
    ''' <summary>
    ''' Filled once in Load; btnSub_Click finds a form by comparing each type's Name with a menu
    ''' field, so the order follows GetExportedTypes.
    ''' </summary>
    Private _formList As List(Of Type)
    ''' <summary>
    ''' GetMenuNode removes child nodes from this document in place, so pruned items stay gone for
    ''' the life of the form.
    ''' </summary>
    Private _xmlDoc As XmlDocument

#End Region

#Region "共通イベント(閉じる・ロード・アクティブ時など)"

    ''' <summary>
    ''' Runs on every activation, not only the first, so the information box is requeried each time
    ''' the form regains focus; Load also calls Me_Infomation itself.
    ''' </summary>
    Private Sub frmMainMenu_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me_Infomation()
    End Sub

    '------------------------------------------------'
    ' フォームクローズ中に発生するイベント
    '------------------------------------------------'
    Private Sub frmMainMenu_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'SQL Server 切断
        SqlDB.Sql_Disconnect()

        'リソース解放
        Dispose()
    End Sub

    '------------------------------------------------'
    ' フォームロード中に発生するイベント
    '------------------------------------------------'
    Private Sub frmMainMenu_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Layout stays suspended while the menu is built, and both exits of this handler call
        ' ResumeLayout.
        Me.SuspendLayout()

        'フォームリスト作成
        _formList = New List(Of Type)
        Dim thisAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim t As System.Type
        For Each t In thisAssembly.GetExportedTypes()
            ' IsSubclassOf leaves BaseForm itself out but takes indirect subclasses as well.
            If t.IsSubclassOf(GetType(BaseForm)) Then
                _formList.Add(t)
            End If
        Next

        ' メニューファイル指定
        Dim strPath As String = Application.StartupPath
        ' Adds a trailing backslash only when one is missing, so the menu file name can be
        ' appended directly.
        If MyUtility.Str.StringRight(strPath, 1) <> "\" Then
            strPath &= "\"
        End If
        ' This login code reads pelrevik_menumanager.xml and skips the employee lookup.
        If Launcher.UserInfo.LoginCode = "9999" Then
            strPath &= "pelrevik_menumanager.xml"
        Else
            ' 社員マスタよりメニュ種類の取得
            Dim dtSyainMst As DataTable = New DataTable
            Dim arrSyainMasWhere As New List(Of String)()
            Dim intMenu_Syurui As Integer = 0
            ' The login code is trimmed and placed in the condition without quotes.
            arrSyainMasWhere.Add(" 社員コード = " & Launcher.UserInfo.LoginCode.ToString.Trim)
            dtSyainMst = SqlGet.社員マスタ(arrSyainMasWhere, Nothing)
            ' With no matching employee row the path is emptied, File.Exists is false for it, and
            ' the error branch below runs.
            If dtSyainMst.Rows.Count <> 0 Then
                ' A null menu type gives 0, and so pelrevik_menu0.xml. For example, a stored 40400002
                ' gives 2 and pelrevik_menu2.xml.
                intMenu_Syurui = CInt(CDec(MyUtility.clsUtil.nz(dtSyainMst.Rows(0)("メニュー種類"), 0)) Mod 40400000) ' メニュ種類を取得
                strPath &= "pelrevik_menu"
                strPath &= intMenu_Syurui.ToString("0")
                strPath &= ".xml"

            Else
                strPath = String.Empty
            End If
        End If

        _xmlDoc = New XmlDocument
        ' When the file is missing, Me_FromLoading and Me_Infomation are skipped here, so no menu
        ' buttons exist. The Activated handler still fills the information box.
        If System.IO.File.Exists(strPath) Then
            _xmlDoc.Load(strPath)
        Else
            MessageManager.CustomMsg("メニュ設定が取得できません。",
                                    "エラー",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)
            Me.ResumeLayout()
            Exit Sub
        End If

        'フォーム初期表示コントロールロード
        Me_FromLoading()
        Me_Infomation()

        Me.ResumeLayout()
    End Sub
#End Region

#Region "左上ボタン(閉じるなど)"
    '-------------------'
    '--- 閉じるボタン ---'
    '-------------------'
    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        ' Closing raises FormClosed, which disconnects the database and disposes the form.
        Me.Close()
    End Sub

    Private Sub pnlLogo_Click(sender As Object, e As EventArgs) Handles pnlLogo.Click
        ' Closes each control in pnlMain as a Form; a control that is not a Form makes CType
        ' throw, and the empty Catch moves on to the next index.
        For I As Integer = 0 To pnlMain.Controls.Count - 1
            Try
                CType(pnlMain.Controls(I), Form).Close()
            Catch ex As Exception

            End Try
        Next

    End Sub

#End Region

#Region "サブルーチン"
    '================================================================================
    ' メイン画面 サブルーチン
    '================================================================================

    Private Sub Me_FromLoading()
        'サイドメニュー設定
        Call Me_SideMenuCreate()

        'ラベル設定
        Dim strData As String = String.Empty    '文字列

        '最終更新日時
        Dim strFilePath As String = String.Empty
        ' Builds the running assembly's full path from its directory and file name. The backslash
        ' is added only when the directory part is not empty.
        strFilePath += System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location)              ' 自分のディレクトリに移動
        If String.IsNullOrEmpty(strFilePath) Then
        Else
            strFilePath += "\"
        End If

        '自分のファイルを指定する
        strFilePath += System.IO.Path.GetFileName([Assembly].GetExecutingAssembly().Location)
        ' The connection name comes from pelrevik_conf.xml, a separate file from the menu XML.
        lblMyDb.Text = "接 続 先 名：" & ReadXML_MyDBUser()
        'ファイル更新日を取得する
        strData += "最終更新日時："
        strData += System.IO.File.GetLastWriteTime(strFilePath).ToString("yyyy年MM月dd日")
        strData += " "
        ' For a short time format of HH:mm, 09:05 becomes 09時05分.
        strData += System.IO.File.GetLastWriteTime(strFilePath).ToShortTimeString.Replace(":", "時") & "分"
        lblMyUpdateTime.Text = strData

        '会社名
        lblCompany.Text = "会 社 名：" & Launcher.MySystem.KaisyaName
        'PC名
        lblPcName.Text = "コンピュータ名：" & My.Computer.Name

        'ユーザ名
        lblUser.Text = "ログイン利用者：" & Launcher.UserInfo.LoginNM

    End Sub

    Private Sub Me_SideMenuCreate()
        ' Top padding equal to the header height keeps forms shown in pnlMain below the header.
        pnlMain.Padding = New Padding(0, pnlHdr.Height, 0, 0)
        Dim topAxis As Integer = pnlLogo.Height

        Dim rootNode As XmlNode = GetRootNode()

        For I As Integer = 0 To rootNode.ChildNodes.Count - 1
            ' TITLE holds "label,key": item(0) is the button text, and item(1) picks
            ' main_menu_<key>_off.jpg and _on.jpg from mainMenuImgList. A title without a comma
            ' makes item(1) throw.
            Dim item As String() = rootNode.ChildNodes.Item(I).Attributes("TITLE").InnerText.Split(","c)
            Dim imgKeyOn As String = "main_menu_" & item(1) & "_on.jpg"
            Dim imgKeyOff As String = "main_menu_" & item(1) & "_off.jpg"

            Dim btn As New CommonControl.ExCustomButton
            Dim imgList As New ImageList

            ' Names run MENU00, MENU01 and so on, and TabIndex equals the same index.
            ' btnMain_Click relies on both to find the buttons that follow a given one.
            btn.Name = "MENU" & I.ToString.Trim.PadLeft(2, "0"c)
            btn.TabIndex = I
            ' The tag holds the menu node with only its SHOW and LINK ITEM children left.
            btn.Tag = GetMenuNode(rootNode.ChildNodes(I))

            ' Each button gets its own ImageList, off image at index 0 and on image at 1. The keys
            ' are renamed so ImageKey, ImageOffKey and ImageOnKey resolve inside that list.
            imgList.Images.Add(mainMenuImgList.Images(imgKeyOff))
            imgList.Images.Add(mainMenuImgList.Images(imgKeyOn))
            imgList.Images.SetKeyName(0, imgKeyOff)
            imgList.Images.SetKeyName(1, imgKeyOn)
            imgList.ImageSize = mainMenuImgList.ImageSize

            '１６ビットアイコン対応
            imgList.ColorDepth = ColorDepth.Depth32Bit

            btn.ImageList = imgList
            btn.ImageKey = imgKeyOff
            btn.ImageOffKey = imgKeyOff
            btn.ImageOnKey = imgKeyOn

            btn.FlatStyle = FlatStyle.Flat
            btn.FlatAppearance.BorderSize = 0

            btn.Size = mainMenuImgList.ImageSize
            btn.Cursor = Cursors.Hand
            ' Buttons are stacked at image height plus 5 px: with a logo height of 60 and images
            ' 40 high, the button at index 2 sits at 60 + 2 × 45 = 150.
            btn.Location = New Point(12, (topAxis + (I * (imgList.ImageSize.Height + 5))))
            btn.TextAlign = ContentAlignment.MiddleLeft
            ' Eight leading spaces move the label away from the left edge of the button image.
            btn.Text = Space(8) & item(0)
            btn.ForeColor = Color.White

            btn.Font = New Font("MS UI Gothic", 12, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))


            AddHandler btn.Click, AddressOf btnMain_Click

            pnlMenu.Controls.Add(btn)
        Next
    End Sub

    'サイドメニューイベント(メインメニュー押下)
    Private Sub btnMain_Click(sender As Object, e As EventArgs)
        Dim Nm As String = CType(sender, Button).Name               'ボタン名
        Dim node As XmlNode = CType(CType(sender, Button).Tag, XmlNode)
        Dim rootCount As Integer = GetRootNode.ChildNodes.Count
        Dim no As String = String.Empty

        ' Because pnlMenu.Controls(Nm).Name is Nm, this tests whether the clicked button's own
        ' sub-panel is open. Opening a panel first closes any other, so the one subPanelMENU panel
        ' found below is that panel.
        If pnlMenu.Controls.ContainsKey("subPanel" & pnlMenu.Controls(Nm).Name) Then
            'サブメニューを閉じる
            Dim btn As Button

            Dim allItemCount As Integer = node.ChildNodes.Count
            Dim allItemHight As Integer = subMenuImgList.ImageSize.Height * allItemCount + 10

            Dim pnl As Panel
            For I As Integer = 0 To pnlMenu.Controls.Count - 1
                If pnlMenu.Controls.Item(I).Name.StartsWith("subPanelMENU") Then
                    pnl = CType(pnlMenu.Controls.Item(I), Panel)

                    ' pnl.Tag holds the panel's root index. Every main button after it moves up by
                    ' the panel height, undoing the shift made when the panel opened.
                    For I2 As Integer = CInt(pnl.Tag) + 1 To rootCount - 1
                        btn = CType(pnlMenu.Controls("MENU" & I2.ToString.Trim.PadLeft(2, "0"c)), Button)
                        btn.Top -= pnl.Height
                    Next
                    pnlMenu.Controls.Remove(pnl)
                    DisposeSubPanel(pnl)
                    Exit For
                End If
            Next

        Else
            ' Finds the index whose generated name matches the clicked button; that index is
            ' stored in the new panel's Tag.
            For I As Integer = 0 To rootCount - 1
                no = "MENU" & I.ToString.Trim.PadLeft(2, "0"c)

                If no = Nm Then
                    Dim pnl As Panel
                    Dim btn As Button

                    Dim allItemCount As Integer = node.ChildNodes.Count
                    ' Height is sub image height × child count + 10. With 30 px images and 4
                    ' items, that is 130. GetMenuNode has already removed the children that get no
                    ' button, so the count matches the buttons shown.
                    Dim allItemHight As Integer = subMenuImgList.ImageSize.Height * allItemCount + 10

                    ' Any other open panel is closed first, so at most one sub-panel exists.
                    ' Because this happens before sender.Top is read, the new panel is placed
                    ' after the clicked button has moved back up.
                    For I2 As Integer = 0 To pnlMenu.Controls.Count - 1
                        If pnlMenu.Controls.Item(I2).Name.StartsWith("subPanelMENU") Then
                            pnl = CType(pnlMenu.Controls.Item(I2), Panel)

                            For I3 As Integer = CInt(pnl.Tag) + 1 To rootCount - 1
                                btn = CType(pnlMenu.Controls("MENU" & I3.ToString.Trim.PadLeft(2, "0"c)), Button)
                                btn.Top -= pnl.Height
                            Next
                            pnlMenu.Controls.Remove(pnl)
                            DisposeSubPanel(pnl)
                            Exit For
                        End If
                    Next


                    'サブメニューを開く
                    pnl = New Panel
                    pnl.Name = "subPanel" & no
                    pnl.Tag = I
                    pnl.BackColor = Color.FromArgb(148, 198, 251)
                    pnl.Size = New Size(180, allItemHight)
                    pnl.Location = New Point(13, CType(sender, Button).Top + CType(sender, Button).Height + 2)
                    pnl.BorderStyle = BorderStyle.Fixed3D

                    Dim itemCount As Integer = 0

                    For I2 As Integer = 0 To node.ChildNodes.Count - 1

                        If node.ChildNodes.Item(I2).Name.Equals("ITEM") Then

                            ' An ITEM holds comma fields: label, mode, then two more. Fewer than
                            ' four fields make item(3) throw.
                            Dim item As String() = node.ChildNodes.Item(I2).InnerText.Split(","c)
                            Dim labelMian As String = item(0)
                            Dim showKey As String = item(1)
                            Dim formName As String = item(2)
                            Dim http As String = item(3)

                            ' Only SHOW and LINK items get buttons. itemCount stacks them with no
                            ' gaps, and the first one is nudged 3 px down.
                            If showKey.ToUpper = "SHOW" Or showKey.ToUpper = "LINK" Then
                                itemCount += 1

                                Dim btn2 As New CommonControl.ExCustomButton
                                Dim imgList As New ImageList
                                imgList.Images.Add(subMenuImgList.Images.Item("sub_menu_off.jpg"))
                                imgList.Images.Add(subMenuImgList.Images.Item("sub_menu_on.jpg"))
                                imgList.Images.SetKeyName(0, "sub_menu_off.jpg")
                                imgList.Images.SetKeyName(1, "sub_menu_on.jpg")
                                imgList.ImageSize = subMenuImgList.ImageSize

                                '１６ビットアイコン対応
                                imgList.ColorDepth = ColorDepth.Depth32Bit

                                ' btnSub_Click reads all fields from this tag, so the array must
                                ' keep its four-field order.
                                btn2.Tag = item
                                btn2.ImageList = imgList
                                btn2.ImageKey = "sub_menu_off.jpg"
                                btn2.ImageOffKey = "sub_menu_off.jpg"
                                btn2.ImageOnKey = "sub_menu_on.jpg"
                                btn2.FlatStyle = FlatStyle.Flat
                                btn2.FlatAppearanceBorderColor = Color.FromArgb(148, 198, 251)
                                btn2.FlatAppearance.BorderSize = 0
                                btn2.Height = subMenuImgList.ImageSize.Height
                                btn2.Width = subMenuImgList.ImageSize.Width
                                btn2.Cursor = Cursors.Hand
                                btn2.Location = New Point(5, ((itemCount - 1) * imgList.ImageSize.Height))
                                btn2.Text = labelMian
                                btn2.TextAlign = ContentAlignment.MiddleLeft
                                btn2.Font = New Font("MS UI Gothic", 11, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                                If itemCount = 1 Then btn2.Top += 3

                                AddHandler btn2.Click, AddressOf btnSub_Click

                                pnl.Controls.Add(btn2)
                            End If
                        End If
                    Next

                    ' Main buttons from TabIndex + 1 on move down by allItemHight. The close code
                    ' moves them back by pnl.Height, which equals the same value set through Size.
                    For I2 As Integer = CInt(CType(sender, Button).TabIndex + 1) To rootCount - 1
                        btn = CType(pnlMenu.Controls("MENU" & I2.ToString.Trim.PadLeft(2, "0"c)), Button)
                        btn.Top += allItemHight
                    Next

                    pnlMenu.Controls.Add(pnl)

                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Collects each button's ImageList and any Font that is not the panel's own before disposing
    ''' the panel, then disposes them. These objects are created per button in btnMain_Click and
    ''' would otherwise stay alive.
    ''' </summary>
    Private Sub DisposeSubPanel(pnl As Panel)
        Dim res As New List(Of IDisposable)
        For Each c As Control In pnl.Controls
            Dim b As Button = TryCast(c, Button)
            If b IsNot Nothing AndAlso b.ImageList IsNot Nothing Then res.Add(b.ImageList)
            ' The reference test skips a font shared with the panel, so the panel's font is not
            ' disposed twice.
            If c.Font IsNot pnl.Font Then res.Add(c.Font)
        Next
        pnl.Dispose()
        For Each r As IDisposable In res
            r.Dispose()
        Next
    End Sub

    'サイドメニューイベント(サブメニュー押下)
    Private Sub btnSub_Click(sender As Object, e As EventArgs)
        Try
            Dim item As String() = CType(sender, Button).Tag

            ' frmIndex stays -1 when no type name matches item(3). For SHOW, _formList(-1) then
            ' throws, and the Catch reports the item as not registered.
            Dim frmIndex As Integer = -1
            For I As Integer = 0 To _formList.Count - 1
                If item(3) = _formList(I).Name Then
                    frmIndex = I
                    Exit For
                End If
            Next

            ' The wait cursor is painted through Refresh and DoEvents before form creation starts.
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            Application.DoEvents()
            Select Case item(1).ToUpper
                Case "SHOW"
                    Dim frm As BaseForm = Activator.CreateInstance(_formList(frmIndex))

                    ' item(2) must be numeric; otherwise CInt throws and the Catch message is
                    ' shown.
                    Launcher.ShowFormMenu(frm, Me, pnlMain, CInt(item(2)))

                Case "LINK"
                    System.Diagnostics.Process.Start(item(3))

            End Select

            Me.Cursor = Cursors.Default
            Me.Refresh()

        Catch ex As Exception
            Dim strMsg As String = String.Empty
            strMsg += "アプリケーション名：" & CType(sender, Button).Tag(0)
            strMsg += vbCrLf
            strMsg += "プログラムが登録されていません"
            ' The cursor reset at the end of the Try is skipped on an exception, so it is repeated
            ' here.
            Me.Cursor = Cursors.Default
            MessageBox.Show(strMsg, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    Public Function GetRootNode() As XmlNode
        ' Returns Nothing when the document has no /MAINMENU/APP. Callers read ChildNodes from the
        ' result directly.
        Dim root As XmlNode = _xmlDoc.SelectSingleNode("/MAINMENU/APP")

        Return root
    End Function

    ''' <summary>
    ''' For any node other than APP, removes every child that is not an ITEM whose second field is
    ''' SHOW or LINK. re is the same node as xNode, so the shared XML document is changed, not a
    ''' copy.
    ''' </summary>
    Public Function GetMenuNode(xNode As XmlNode) As XmlNode
        Dim re As XmlNode = xNode
        Dim del As Boolean = False

        If Not xNode.Name.Equals("APP") Then
            ' The loop runs backward so removing a child does not shift the indices still to be
            ' visited.
            For I As Integer = xNode.ChildNodes.Count - 1 To 0 Step -1
                del = True

                ' Matches SHOW or LINK in the second field, as btnMain_Click checks.
                Dim fields As String() = xNode.ChildNodes.Item(I).InnerText.Split(","c)
                If xNode.ChildNodes.Item(I).Name.Equals("ITEM") AndAlso fields.Length > 1 AndAlso fields(1).ToUpper = "SHOW" Then del = False
                If xNode.ChildNodes.Item(I).Name.Equals("ITEM") AndAlso fields.Length > 1 AndAlso fields(1).ToUpper = "LINK" Then del = False

                If del Then
                    re.RemoveChild(xNode.ChildNodes.Item(I))
                End If

            Next
        End If

        Return re
    End Function

    '------------------------------------
    'メイン画面インフォメーション処理
    '------------------------------------
    Private Sub Me_Infomation()
        Dim dtInfoMst As DataTable  'インフォメーションマスタデータテーブル
        Dim sqlComm As New System.Text.StringBuilder    'SQLコマンド格納
        '文字列初期化
        Dim strDate As String = String.Empty
        Dim strInfo As String = String.Empty
        'インフォメーションテキストボックスの初期化
        txt_Info.Text = String.Empty
        'データテーブル初期化
        sqlComm.Length = 0
        '取得するSQLコマンド
        sqlComm.Append("SELECT ")
        ' A null start date becomes 0, which still formats through the 0000/00/00 mask below.
        sqlComm.Append(" COALESCE(適用開始日付,0) AS START_DATE, ")
        sqlComm.Append(" 内容 AS INFO_VALUE ")
        sqlComm.Append("FROM ")
        sqlComm.Append(" M_INFO ")
        sqlComm.Append("WHERE ")
        ' Both bounds are compared with today's date written as a yyyyMMdd number, so only rows
        ' whose range covers today are returned.
        sqlComm.Append("     適用開始日付 <= " & Now.ToString("yyyyMMdd") & " ")
        sqlComm.Append(" AND 適用終了日付 >= " & Now.ToString("yyyyMMdd") & " ")
        sqlComm.Append("ORDER BY ")
        sqlComm.Append("     適用開始日付,行番号 ")

        dtInfoMst = SqlDB.SqlSelect(sqlComm.ToString)
        For I As Integer = 0 To dtInfoMst.Rows.Count - 1
            strInfo = String.Empty
            strInfo += "【"
            ' The date number is shown through a digit mask, so 12345678 displays as 1234/56/78.
            strInfo += CInt(dtInfoMst.Rows(I).Item("START_DATE")).ToString("0000/00/00")
            strInfo += "】"
            ' Each "{}" in the text becomes a line break plus spaces, so continued lines sit
            ' indented under the first.
            strInfo += dtInfoMst.Rows(I).Item("INFO_VALUE").ToString.Replace("{}", vbCrLf & "                       ")

            '１行目は改行を含めない
            If txt_Info.Text.Trim = "" Then
            Else
                txt_Info.Text = txt_Info.Text & vbCrLf
            End If

            txt_Info.Text = txt_Info.Text & strInfo

            ' Leaves after the fifth row, so at most five entries appear even when the query
            ' returns more.
            If I >= 4 Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Loads pelrevik_conf.xml from the startup folder and returns the DataBaseName of the last
    ''' DataBaseConf node, or an empty string when no such node exists.
    ''' </summary>
    Private Function ReadXML_MyDBUser() As String
        Dim strMyDB_User As String = ""
        Dim xmlDoc As New XmlDocument
        Dim strPath As String = Application.StartupPath

        If MyUtility.Str.StringRight(strPath, 1) = "\" Then
        Else
            strPath = strPath & "\"
        End If

        strPath += "pelrevik_conf.xml"
        xmlDoc.Load(strPath)

        For Each xNode As XmlNode In xmlDoc.SelectNodes("/AppConf/DataBaseConf")
            strMyDB_User = xNode("DataBaseName").InnerText
        Next
        Return strMyDB_User
    End Function

#End Region

End Class
