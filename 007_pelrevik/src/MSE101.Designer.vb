Partial Class MSE101
    Inherits CommonForm.MasterForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE101))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList48 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.pnl_TorihikiKbn = New CommonControl.ExPanel()
        Me.rdb0 = New CommonControl.ExRadioButton()
        Me.rdb1 = New CommonControl.ExRadioButton()
        Me.rdb2 = New CommonControl.ExRadioButton()
        Me.ExLabel35 = New CommonControl.ExLabel()
        Me.txt_CsvFileName = New CommonControl.ExText()
        Me.ExLabel1 = New CommonControl.ExLabel()
        Me.btnSearch_Folder = New CommonControl.ExSearchButton()
        Me.lbl_DONE = New CommonControl.ExLabel()
        Me.ExLabel4 = New CommonControl.ExLabel()
        Me.ExLabel2 = New CommonControl.ExLabel()
        Me.num_KeisanRitsu = New CommonControl.ExNumber(Me.components)
        Me.cbxHasu = New CommonControl.ExComboBox()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_TorihikiKbn.SuspendLayout()
        CType(Me.txt_CsvFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_KeisanRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Size = New System.Drawing.Size(1050, 82)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(170, 29)
        Me.lblMenuBarTitle1.Text = "Excel取込"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(32, 29)
        Me.lblMenuBarTitle2.Text = "　"
        '
        'ImageList
        '
        Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList48
        '
        Me.ImageList48.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList48.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList48.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnImgList
        '
        Me.btnImgList.ImageStream = CType(resources.GetObject("btnImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgList.Images.SetKeyName(0, "さがす.png")
        Me.btnImgList.Images.SetKeyName(1, "さがすON.png")
        '
        'spdList
        '
        Me.spdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spdList.AutoColor = True
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = False
        Me.spdList.Location = New System.Drawing.Point(20, 232)
        Me.spdList.Name = "spdList"
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(1010, 450)
        Me.spdList.TabIndex = 7
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        Me.spdSheet.ColumnCount = 84
        Me.spdSheet.RowCount = 0
        Me.spdSheet.Columns.Get(0).Label = "入力"
        Me.spdSheet.Columns.Get(0).Width = 30.0!
        Me.spdSheet.Columns.Get(1).Label = "商品分類"
        Me.spdSheet.Columns.Get(2).Label = "商品名"
        Me.spdSheet.Columns.Get(2).Width = 160.0!
        Me.spdSheet.Columns.Get(3).Label = "価格"
        Me.spdSheet.Columns.Get(4).Label = "メーカコード"
        Me.spdSheet.Columns.Get(5).Label = "JANコード"
        Me.spdSheet.Columns.Get(6).Label = "得意先コード"
        Me.spdSheet.Columns.Get(7).Label = "得意先名"
        Me.spdSheet.Columns.Get(7).Width = 160.0!
        Me.spdSheet.Columns.Get(8).Label = "サイズ1"
        Me.spdSheet.Columns.Get(9).Label = "サイズ✕"
        Me.spdSheet.Columns.Get(10).Label = "サイズ2"
        Me.spdSheet.Columns.Get(11).Label = "サイズ✕"
        Me.spdSheet.Columns.Get(12).Label = "サイズ3"
        Me.spdSheet.Columns.Get(13).Label = "サイズ✕"
        Me.spdSheet.Columns.Get(14).Label = "サイズ4"
        Me.spdSheet.Columns.Get(15).Label = "サイズ✕"
        Me.spdSheet.Columns.Get(16).Label = "サイズ5"
        Me.spdSheet.Columns.Get(17).Label = "サイズ✕"
        Me.spdSheet.Columns.Get(18).Label = "サイズ6"
        Me.spdSheet.Columns.Get(19).Label = "サイズ✕"
        Me.spdSheet.Columns.Get(20).Label = "ｶﾗｰ1"
        Me.spdSheet.Columns.Get(21).Label = "ｶﾗｰ2"
        Me.spdSheet.Columns.Get(22).Label = "ｶﾗｰ3"
        Me.spdSheet.Columns.Get(23).Label = "ｶﾗｰ4"
        Me.spdSheet.Columns.Get(24).Label = "1.1"
        Me.spdSheet.Columns.Get(25).Label = "1.2"
        Me.spdSheet.Columns.Get(26).Label = "1.3"
        Me.spdSheet.Columns.Get(27).Label = "1.4"
        Me.spdSheet.Columns.Get(28).Label = "2.1"
        Me.spdSheet.Columns.Get(29).Label = "2.2"
        Me.spdSheet.Columns.Get(30).Label = "2.3"
        Me.spdSheet.Columns.Get(31).Label = "2.4"
        Me.spdSheet.Columns.Get(32).Label = "3.1"
        Me.spdSheet.Columns.Get(33).Label = "3.2"
        Me.spdSheet.Columns.Get(34).Label = "3.3"
        Me.spdSheet.Columns.Get(35).Label = "3.4"
        Me.spdSheet.Columns.Get(36).Label = "4.1"
        Me.spdSheet.Columns.Get(37).Label = "4.2"
        Me.spdSheet.Columns.Get(38).Label = "4.3"
        Me.spdSheet.Columns.Get(39).Label = "4.4"
        Me.spdSheet.Columns.Get(40).Label = "5.1"
        Me.spdSheet.Columns.Get(41).Label = "5.2"
        Me.spdSheet.Columns.Get(42).Label = "5.3"
        Me.spdSheet.Columns.Get(43).Label = "5.4"
        Me.spdSheet.Columns.Get(44).Label = "6.1"
        Me.spdSheet.Columns.Get(45).Label = "6.2"
        Me.spdSheet.Columns.Get(46).Label = "6.3"
        Me.spdSheet.Columns.Get(47).Label = "6.4"
        Me.spdSheet.Columns.Get(48).Label = "合計"
        Me.spdSheet.Columns.Get(49).Label = "有効期限"
        Me.spdSheet.Columns.Get(50).Label = "登録日"
        Me.spdSheet.Columns.Get(51).Label = "入数"
        Me.spdSheet.Columns.Get(52).Label = "品番"
        Me.spdSheet.Columns.Get(53).Label = "品名"
        Me.spdSheet.Columns.Get(53).Width = 160.0!
        Me.spdSheet.Columns.Get(54).Label = "サイズ"
        Me.spdSheet.Columns.Get(55).Label = "色"
        Me.spdSheet.Columns.Get(56).Label = "SKUｺｰﾄﾞ"
        Me.spdSheet.Columns.Get(57).Label = "JANｺｰﾄﾞ"
        Me.spdSheet.Columns.Get(58).Label = "物流ｺｰﾄﾞ"
        Me.spdSheet.Columns.Get(59).Label = "仕入れｺｰﾄﾞ"
        Me.spdSheet.Columns.Get(60).Label = "サブｺｰﾄﾞ１"
        Me.spdSheet.Columns.Get(61).Label = "サブｺｰﾄﾞ２"
        Me.spdSheet.Columns.Get(62).Label = "カート入数"
        Me.spdSheet.Columns.Get(63).Label = "原価"
        Me.spdSheet.Columns.Get(64).Label = "売価"
        Me.spdSheet.Columns.Get(65).Label = "売価1"
        Me.spdSheet.Columns.Get(66).Label = "売価2"
        Me.spdSheet.Columns.Get(67).Label = "売価3"
        Me.spdSheet.Columns.Get(68).Label = "保存日"
        Me.spdSheet.Columns.Get(69).Label = "初回納品日"
        Me.spdSheet.Columns.Get(70).Label = "計画数量"
        Me.spdSheet.Columns.Get(71).Label = "総セット数"
        Me.spdSheet.Columns.Get(72).Label = "有効期限"
        Me.spdSheet.Columns.Get(73).Label = "季節区分"
        Me.spdSheet.Columns.Get(74).Label = "商品区分"
        Me.spdSheet.Columns.Get(75).Label = "ブランドコード"
        Me.spdSheet.Columns.Get(76).Label = "アソート区分"
        Me.spdSheet.Columns.Get(77).Label = "アソート組枚数"
        Me.spdSheet.Columns.Get(78).Label = "賞味期限"
        Me.spdSheet.Columns.Get(79).Label = "種区分"
        Me.spdSheet.Columns.Get(80).Label = "種区分更新日"
        Me.spdSheet.Columns.Get(81).Label = "配布区分"
        Me.spdSheet.Columns.Get(82).Label = "配布区分更新日"
        Me.spdSheet.Columns.Get(83).Label = "更新日"
        Me.spdSheet.RowHeader.Visible = False
        '
        'ExLabel35
        '
        Me.ExLabel35.AutoColor = True
        Me.ExLabel35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel35.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel35.IsKey = False
        Me.ExLabel35.IsKeyEnabled = False
        Me.ExLabel35.Location = New System.Drawing.Point(20, 96)
        Me.ExLabel35.Name = "ExLabel35"
        Me.ExLabel35.Size = New System.Drawing.Size(120, 25)
        Me.ExLabel35.TabIndex = 100
        Me.ExLabel35.Text = "取込区分"
        Me.ExLabel35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_TorihikiKbn
        '
        Me.pnl_TorihikiKbn.Controls.Add(Me.rdb0)
        Me.pnl_TorihikiKbn.Controls.Add(Me.rdb1)
        Me.pnl_TorihikiKbn.Controls.Add(Me.rdb2)
        Me.pnl_TorihikiKbn.Location = New System.Drawing.Point(144, 96)
        Me.pnl_TorihikiKbn.Name = "pnl_TorihikiKbn"
        Me.pnl_TorihikiKbn.Size = New System.Drawing.Size(360, 25)
        Me.pnl_TorihikiKbn.TabIndex = 0
        '
        'rdb0
        '
        Me.rdb0.AutoColor = True
        Me.rdb0.AutoSize = True
        Me.rdb0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb0.IsKey = True
        Me.rdb0.IsKeyEnabled = False
        Me.rdb0.Location = New System.Drawing.Point(6, 3)
        Me.rdb0.Name = "rdb0"
        Me.rdb0.TabIndex = 0
        Me.rdb0.Text = "アソート"
        Me.rdb0.Value = "0"
        Me.rdb0.Checked = True
        Me.rdb0.TabStop = True
        '
        'rdb1
        '
        Me.rdb1.AutoColor = True
        Me.rdb1.AutoSize = True
        Me.rdb1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb1.IsKey = True
        Me.rdb1.IsKeyEnabled = False
        Me.rdb1.Location = New System.Drawing.Point(126, 3)
        Me.rdb1.Name = "rdb1"
        Me.rdb1.TabIndex = 1
        Me.rdb1.Text = "値札"
        Me.rdb1.Value = "1"
        '
        'rdb2
        '
        Me.rdb2.AutoColor = True
        Me.rdb2.AutoSize = True
        Me.rdb2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb2.IsKey = True
        Me.rdb2.IsKeyEnabled = False
        Me.rdb2.Location = New System.Drawing.Point(226, 3)
        Me.rdb2.Name = "rdb2"
        Me.rdb2.TabIndex = 2
        Me.rdb2.Text = "アソート2"
        Me.rdb2.Value = "2"
        '
        'ExLabel1
        '
        Me.ExLabel1.AutoColor = True
        Me.ExLabel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel1.IsKey = False
        Me.ExLabel1.IsKeyEnabled = False
        Me.ExLabel1.Location = New System.Drawing.Point(20, 126)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(120, 25)
        Me.ExLabel1.TabIndex = 101
        Me.ExLabel1.Text = "取込ファイル"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_CsvFileName
        '
        Me.txt_CsvFileName.AutoColor = True
        Me.txt_CsvFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_CsvFileName.HighlightText = True
        Me.txt_CsvFileName.IsKey = False
        Me.txt_CsvFileName.IsKeyEnabled = False
        Me.txt_CsvFileName.Location = New System.Drawing.Point(144, 126)
        Me.txt_CsvFileName.Name = "txt_CsvFileName"
        Me.txt_CsvFileName.Size = New System.Drawing.Size(640, 25)
        Me.txt_CsvFileName.TabIndex = 1
        '
        'btnSearch_Folder
        '
        Me.btnSearch_Folder.AutoColor = True
        Me.btnSearch_Folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Folder.FlatAppearance.BorderSize = 0
        Me.btnSearch_Folder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Folder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_Folder.ImageKey = "さがす.png"
        Me.btnSearch_Folder.ImageList = Me.btnImgList
        Me.btnSearch_Folder.ImageOffKey = "さがす.png"
        Me.btnSearch_Folder.ImageOnKey = "さがすON.png"
        Me.btnSearch_Folder.IsKey = False
        Me.btnSearch_Folder.IsKeyEnabled = False
        Me.btnSearch_Folder.Location = New System.Drawing.Point(788, 124)
        Me.btnSearch_Folder.Name = "btnSearch_Folder"
        Me.btnSearch_Folder.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_Folder.TabIndex = 2
        Me.btnSearch_Folder.TabStop = False
        Me.btnSearch_Folder.UseVisualStyleBackColor = False
        '
        'ExLabel2
        '
        Me.ExLabel2.AutoColor = True
        Me.ExLabel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel2.IsKey = False
        Me.ExLabel2.IsKeyEnabled = False
        Me.ExLabel2.Location = New System.Drawing.Point(20, 156)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(120, 25)
        Me.ExLabel2.TabIndex = 102
        Me.ExLabel2.Text = "取込済フォルダ"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DONE
        '
        Me.lbl_DONE.AutoColor = True
        Me.lbl_DONE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DONE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DONE.IsKey = False
        Me.lbl_DONE.IsKeyEnabled = False
        Me.lbl_DONE.Location = New System.Drawing.Point(144, 156)
        Me.lbl_DONE.Name = "lbl_DONE"
        Me.lbl_DONE.Size = New System.Drawing.Size(640, 25)
        Me.lbl_DONE.TabIndex = 3
        Me.lbl_DONE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel4
        '
        Me.ExLabel4.AutoColor = True
        Me.ExLabel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel4.IsKey = False
        Me.ExLabel4.IsKeyEnabled = False
        Me.ExLabel4.Location = New System.Drawing.Point(20, 186)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(120, 25)
        Me.ExLabel4.TabIndex = 103
        Me.ExLabel4.Text = "倍率"
        Me.ExLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_KeisanRitsu
        '
        Me.num_KeisanRitsu.AutoColor = True
        Me.num_KeisanRitsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_KeisanRitsu.HighlightText = True
        Me.num_KeisanRitsu.IsKey = False
        Me.num_KeisanRitsu.IsKeyEnabled = False
        Me.num_KeisanRitsu.Location = New System.Drawing.Point(144, 186)
        Me.num_KeisanRitsu.Name = "num_KeisanRitsu"
        Me.num_KeisanRitsu.Size = New System.Drawing.Size(90, 25)
        Me.num_KeisanRitsu.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(250, 186)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 25)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "端数"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbxHasu
        '
        Me.cbxHasu.AutoColor = True
        Me.cbxHasu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxHasu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxHasu.IsKey = False
        Me.cbxHasu.IsKeyEnabled = False
        Me.cbxHasu.Location = New System.Drawing.Point(336, 186)
        Me.cbxHasu.Name = "cbxHasu"
        Me.cbxHasu.Size = New System.Drawing.Size(140, 23)
        Me.cbxHasu.TabIndex = 5
        '
        'MSE101
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1050, 697)
        Me.Controls.Add(Me.spdList)
        Me.Controls.Add(Me.cbxHasu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.num_KeisanRitsu)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.lbl_DONE)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.btnSearch_Folder)
        Me.Controls.Add(Me.txt_CsvFileName)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.pnl_TorihikiKbn)
        Me.Controls.Add(Me.ExLabel35)
        Me.Name = "MSE101"
        Me.Text = "Excel取込"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.ExLabel35, 0)
        Me.Controls.SetChildIndex(Me.pnl_TorihikiKbn, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.txt_CsvFileName, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Folder, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.lbl_DONE, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.num_KeisanRitsu, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.cbxHasu, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_TorihikiKbn.ResumeLayout(False)
        Me.pnl_TorihikiKbn.PerformLayout()
        CType(Me.txt_CsvFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_KeisanRitsu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
