Partial Public Class MSE102
    Inherits CommonForm.MasterForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList48 = New System.Windows.Forms.ImageList(Me.components)
        Me.ExLabel35 = New CommonControl.ExLabel()
        Me.pnl_TorihikiKbn = New CommonControl.ExPanel()
        Me.rdb0 = New CommonControl.ExRadioButton()
        Me.rdb1 = New CommonControl.ExRadioButton()
        Me.rdb2 = New CommonControl.ExRadioButton()
        Me.ExLabel1 = New CommonControl.ExLabel()
        Me.pnl_Joken = New CommonControl.ExPanel()
        Me.rdbWhere0 = New CommonControl.ExRadioButton()
        Me.rdbWhere1 = New CommonControl.ExRadioButton()
        Me.ExLabel5 = New CommonControl.ExLabel()
        Me.dte_SyoriYmdStart = New CommonControl.ExDate(Me.components)
        Me.ExLabel12 = New CommonControl.ExLabel()
        Me.dte_SyoriYmdEnd = New CommonControl.ExDate(Me.components)
        Me.ExLabel2 = New CommonControl.ExLabel()
        Me.txt_Hinban = New CommonControl.ExText()
        Me.btnCopy = New CommonControl.ExCustomButton()
        Me.btnAsortKeisanSuryo = New CommonControl.ExCustomButton()
        Me.ExLabel3 = New CommonControl.ExLabel()
        Me.ExLabel4 = New CommonControl.ExLabel()
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.MenuAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuAction1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAction2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuActionBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAction3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAction4 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dte_SyoriYmdStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dte_SyoriYmdEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_TorihikiKbn.SuspendLayout()
        Me.pnl_Joken.SuspendLayout()
        Me.MenuAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Text = "取込データ編集"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Text = "　"
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, "
        Me.spdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spdList.Location = New System.Drawing.Point(12, 196)
        Me.spdList.Name = "spdList"
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(1026, 490)
        Me.spdList.TabIndex = 10
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 119
        Me.spdSheet.RowCount = 0
        Me.spdSheet.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.Columns.Get(0).CellType = CheckBoxCellType1
        Me.spdSheet.Columns.Get(0).Label = "選択"
        Me.spdSheet.Columns.Get(0).Width = 40.0!
        Me.spdSheet.Columns.Get(1).Label = "管理番号"
        Me.spdSheet.Columns.Get(1).Width = 80.0!
        Me.spdSheet.Columns.Get(2).Label = "枝番"
        Me.spdSheet.Columns.Get(2).Width = 50.0!
        Me.spdSheet.Columns.Get(3).CellType = ButtonCellType1
        Me.spdSheet.Columns.Get(3).Label = "編集"
        Me.spdSheet.Columns.Get(3).Width = 40.0!
        Me.spdSheet.Columns.Get(4).Label = "ItemC"
        Me.spdSheet.Columns.Get(4).Width = 90.0!
        Me.spdSheet.Columns.Get(5).Label = "ItemName"
        Me.spdSheet.Columns.Get(5).Width = 200.0!
        Me.spdSheet.Columns.Get(6).Label = "Price"
        Me.spdSheet.Columns.Get(7).Label = "MakerCD"
        Me.spdSheet.Columns.Get(8).Label = "JANCD"
        Me.spdSheet.Columns.Get(9).Label = "CustomerCD"
        Me.spdSheet.Columns.Get(10).Label = "CustomerName"
        Me.spdSheet.Columns.Get(10).Width = 150.0!
        Me.spdSheet.Columns.Get(11).Label = "Size１"
        Me.spdSheet.Columns.Get(12).Label = "Size１名"
        Me.spdSheet.Columns.Get(13).Label = "Size１A"
        Me.spdSheet.Columns.Get(14).Label = "Size２"
        Me.spdSheet.Columns.Get(15).Label = "Size２名"
        Me.spdSheet.Columns.Get(16).Label = "Size２A"
        Me.spdSheet.Columns.Get(17).Label = "Size３"
        Me.spdSheet.Columns.Get(18).Label = "Size３名"
        Me.spdSheet.Columns.Get(19).Label = "Size３A"
        Me.spdSheet.Columns.Get(20).Label = "Size４"
        Me.spdSheet.Columns.Get(21).Label = "Size４名"
        Me.spdSheet.Columns.Get(22).Label = "Size４A"
        Me.spdSheet.Columns.Get(23).Label = "Size５"
        Me.spdSheet.Columns.Get(24).Label = "Size５名"
        Me.spdSheet.Columns.Get(25).Label = "Size５A"
        Me.spdSheet.Columns.Get(26).Label = "Size６"
        Me.spdSheet.Columns.Get(27).Label = "Size６名"
        Me.spdSheet.Columns.Get(28).Label = "Size６A"
        Me.spdSheet.Columns.Get(29).Label = "Color１"
        Me.spdSheet.Columns.Get(30).Label = "Color２"
        Me.spdSheet.Columns.Get(31).Label = "Color３"
        Me.spdSheet.Columns.Get(32).Label = "Color４"
        Me.spdSheet.Columns.Get(33).Label = "値１１"
        Me.spdSheet.Columns.Get(34).Label = "値１２"
        Me.spdSheet.Columns.Get(35).Label = "値１３"
        Me.spdSheet.Columns.Get(36).Label = "値１４"
        Me.spdSheet.Columns.Get(37).Label = "値２１"
        Me.spdSheet.Columns.Get(38).Label = "値２２"
        Me.spdSheet.Columns.Get(39).Label = "値２３"
        Me.spdSheet.Columns.Get(40).Label = "値２４"
        Me.spdSheet.Columns.Get(41).Label = "値３１"
        Me.spdSheet.Columns.Get(42).Label = "値３２"
        Me.spdSheet.Columns.Get(43).Label = "値３３"
        Me.spdSheet.Columns.Get(44).Label = "値３４"
        Me.spdSheet.Columns.Get(45).Label = "値４１"
        Me.spdSheet.Columns.Get(46).Label = "値４２"
        Me.spdSheet.Columns.Get(47).Label = "値４３"
        Me.spdSheet.Columns.Get(48).Label = "値４４"
        Me.spdSheet.Columns.Get(49).Label = "値５１"
        Me.spdSheet.Columns.Get(50).Label = "値５２"
        Me.spdSheet.Columns.Get(51).Label = "値５３"
        Me.spdSheet.Columns.Get(52).Label = "値５４"
        Me.spdSheet.Columns.Get(53).Label = "値６１"
        Me.spdSheet.Columns.Get(54).Label = "値６２"
        Me.spdSheet.Columns.Get(55).Label = "値６３"
        Me.spdSheet.Columns.Get(56).Label = "値６４"
        Me.spdSheet.Columns.Get(57).Label = "合計"
        Me.spdSheet.Columns.Get(58).Label = "EffectiveDate"
        Me.spdSheet.Columns.Get(59).Label = "RegisterDay"
        Me.spdSheet.Columns.Get(60).Label = "入り数"
        Me.spdSheet.Columns.Get(61).Label = "品番"
        Me.spdSheet.Columns.Get(62).Label = "品名"
        Me.spdSheet.Columns.Get(62).Width = 200.0!
        Me.spdSheet.Columns.Get(63).Label = "サイズ"
        Me.spdSheet.Columns.Get(64).Label = "色"
        Me.spdSheet.Columns.Get(65).Label = "ＳＫＵコード"
        Me.spdSheet.Columns.Get(66).Label = "ＪＡＮコード"
        Me.spdSheet.Columns.Get(67).Label = "物流コード"
        Me.spdSheet.Columns.Get(68).Label = "ベンダーコード"
        Me.spdSheet.Columns.Get(69).Label = "サブコード１"
        Me.spdSheet.Columns.Get(70).Label = "サブコード２"
        Me.spdSheet.Columns.Get(71).Label = "ケース入数"
        Me.spdSheet.Columns.Get(72).Label = "原価"
        Me.spdSheet.Columns.Get(73).Label = "ハリマ売価"
        Me.spdSheet.Columns.Get(74).Label = "西松屋売価１"
        Me.spdSheet.Columns.Get(75).Label = "西松屋売価２"
        Me.spdSheet.Columns.Get(76).Label = "西松屋売価３"
        Me.spdSheet.Columns.Get(77).Label = "ハリマ登録日"
        Me.spdSheet.Columns.Get(78).Label = "初回納品日"
        Me.spdSheet.Columns.Get(79).Label = "計画数量"
        Me.spdSheet.Columns.Get(80).Label = "総セット数"
        Me.spdSheet.Columns.Get(81).Label = "有効年月日"
        Me.spdSheet.Columns.Get(82).Label = "季節区分"
        Me.spdSheet.Columns.Get(83).Label = "商品区分"
        Me.spdSheet.Columns.Get(84).Label = "ブランドコード"
        Me.spdSheet.Columns.Get(85).Label = "アソート区分"
        Me.spdSheet.Columns.Get(86).Label = "アソート組枚数"
        Me.spdSheet.Columns.Get(87).Label = "賞味期限区分"
        Me.spdSheet.Columns.Get(88).Label = "値付区分"
        Me.spdSheet.Columns.Get(89).Label = "値付区分更新日"
        Me.spdSheet.Columns.Get(90).Label = "廃番区分"
        Me.spdSheet.Columns.Get(91).Label = "廃番区分更新日"
        Me.spdSheet.Columns.Get(92).Label = "西松屋修正日"
        Me.spdSheet.Columns.Get(93).Label = "OrderNo"
        Me.spdSheet.Columns.Get(94).Label = "主品番"
        Me.spdSheet.Columns.Get(95).Label = "ファイル名"
        Me.spdSheet.Columns.Get(95).Width = 150.0!
        Me.spdSheet.Columns.Get(96).Label = "出荷希望日"
        Me.spdSheet.Columns.Get(97).Label = "ホルマリン検査区分"
        Me.spdSheet.Columns.Get(98).Label = "備考"
        Me.spdSheet.Columns.Get(99).Label = "RefNo"
        Me.spdSheet.Columns.Get(99).Width = 100.0!
        Me.spdSheet.Columns.Get(100).Label = "INDEXNo"
        Me.spdSheet.Columns.Get(100).Width = 130.0!
        Me.spdSheet.Columns.Get(101).Label = "自社ベンダー"
        Me.spdSheet.Columns.Get(102).CellType = ButtonCellType2
        Me.spdSheet.Columns.Get(102).Label = ""
        Me.spdSheet.Columns.Get(102).Width = 30.0!
        Me.spdSheet.Columns.Get(103).Label = "自社ベンダー名"
        Me.spdSheet.Columns.Get(103).Width = 150.0!
        Me.spdSheet.Columns.Get(104).Label = "納品先"
        Me.spdSheet.Columns.Get(105).CellType = ButtonCellType3
        Me.spdSheet.Columns.Get(105).Label = ""
        Me.spdSheet.Columns.Get(105).Width = 30.0!
        Me.spdSheet.Columns.Get(106).Label = "納品先名"
        Me.spdSheet.Columns.Get(106).Width = 150.0!
        Me.spdSheet.Columns.Get(107).Label = "得意先"
        Me.spdSheet.Columns.Get(108).CellType = ButtonCellType4
        Me.spdSheet.Columns.Get(108).Label = ""
        Me.spdSheet.Columns.Get(108).Width = 30.0!
        Me.spdSheet.Columns.Get(109).Label = "得意先名"
        Me.spdSheet.Columns.Get(109).Width = 150.0!
        Me.spdSheet.Columns.Get(110).Label = "データ区分"
        Me.spdSheet.Columns.Get(111).Label = "重さ"
        Me.spdSheet.Columns.Get(112).Label = "個数"
        Me.spdSheet.Columns.Get(113).Label = "納期"
        Me.spdSheet.Columns.Get(113).Width = 100.0!
        Me.spdSheet.Columns.Get(114).Label = "納品数"
        Me.spdSheet.Columns.Get(115).Label = "計算数量"
        Me.spdSheet.Columns.Get(115).Width = 90.0!
        Me.spdSheet.Columns.Get(116).Label = "複写区分"
        Me.spdSheet.Columns.Get(117).Label = "発注管理番号"
        Me.spdSheet.Columns.Get(117).Width = 100.0!
        Me.spdSheet.Columns.Get(118).Label = "値札総セット数"
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ExLabel35
        '
        Me.ExLabel35.AutoColor = True
        Me.ExLabel35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel35.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel35.ForeColor = System.Drawing.Color.Black
        Me.ExLabel35.Location = New System.Drawing.Point(12, 92)
        Me.ExLabel35.Name = "ExLabel35"
        Me.ExLabel35.Size = New System.Drawing.Size(110, 25)
        Me.ExLabel35.TabIndex = 100
        Me.ExLabel35.Text = "取引区分"
        Me.ExLabel35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_TorihikiKbn
        '
        Me.pnl_TorihikiKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_TorihikiKbn.Controls.Add(Me.rdb2)
        Me.pnl_TorihikiKbn.Controls.Add(Me.rdb1)
        Me.pnl_TorihikiKbn.Controls.Add(Me.rdb0)
        Me.pnl_TorihikiKbn.Location = New System.Drawing.Point(122, 90)
        Me.pnl_TorihikiKbn.Name = "pnl_TorihikiKbn"
        Me.pnl_TorihikiKbn.Size = New System.Drawing.Size(420, 29)
        Me.pnl_TorihikiKbn.TabIndex = 0
        Me.pnl_TorihikiKbn.TabStop = True
        '
        'rdb0
        '
        Me.rdb0.AutoColor = True
        Me.rdb0.AutoSize = True
        Me.rdb0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb0.IsKey = True
        Me.rdb0.Location = New System.Drawing.Point(5, 3)
        Me.rdb0.Name = "rdb0"
        Me.rdb0.Size = New System.Drawing.Size(90, 19)
        Me.rdb0.TabIndex = 0
        Me.rdb0.TabStop = True
        Me.rdb0.Text = "アソート"
        Me.rdb0.UseVisualStyleBackColor = True
        Me.rdb0.Value = "0"
        '
        'rdb1
        '
        Me.rdb1.AutoColor = True
        Me.rdb1.AutoSize = True
        Me.rdb1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb1.IsKey = True
        Me.rdb1.Location = New System.Drawing.Point(110, 3)
        Me.rdb1.Name = "rdb1"
        Me.rdb1.Size = New System.Drawing.Size(60, 19)
        Me.rdb1.TabIndex = 1
        Me.rdb1.Text = "値札"
        Me.rdb1.UseVisualStyleBackColor = True
        Me.rdb1.Value = "1"
        '
        'rdb2
        '
        Me.rdb2.AutoColor = True
        Me.rdb2.AutoSize = True
        Me.rdb2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb2.IsKey = True
        Me.rdb2.Location = New System.Drawing.Point(190, 3)
        Me.rdb2.Name = "rdb2"
        Me.rdb2.Size = New System.Drawing.Size(200, 19)
        Me.rdb2.TabIndex = 2
        Me.rdb2.Text = "アソート（サイズ１２）"
        Me.rdb2.UseVisualStyleBackColor = True
        Me.rdb2.Value = "2"
        '
        'ExLabel1
        '
        Me.ExLabel1.AutoColor = True
        Me.ExLabel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel1.ForeColor = System.Drawing.Color.Black
        Me.ExLabel1.Location = New System.Drawing.Point(12, 124)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(110, 25)
        Me.ExLabel1.TabIndex = 101
        Me.ExLabel1.Text = "検索条件"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_Joken
        '
        Me.pnl_Joken.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_Joken.Controls.Add(Me.rdbWhere1)
        Me.pnl_Joken.Controls.Add(Me.rdbWhere0)
        Me.pnl_Joken.Location = New System.Drawing.Point(122, 122)
        Me.pnl_Joken.Name = "pnl_Joken"
        Me.pnl_Joken.Size = New System.Drawing.Size(420, 29)
        Me.pnl_Joken.TabIndex = 1
        Me.pnl_Joken.TabStop = True
        '
        'rdbWhere0
        '
        Me.rdbWhere0.AutoColor = True
        Me.rdbWhere0.AutoSize = True
        Me.rdbWhere0.Checked = True
        Me.rdbWhere0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdbWhere0.Location = New System.Drawing.Point(5, 3)
        Me.rdbWhere0.Name = "rdbWhere0"
        Me.rdbWhere0.Size = New System.Drawing.Size(90, 19)
        Me.rdbWhere0.TabIndex = 0
        Me.rdbWhere0.TabStop = True
        Me.rdbWhere0.Text = "取込日"
        Me.rdbWhere0.UseVisualStyleBackColor = True
        Me.rdbWhere0.Value = "0"
        '
        'rdbWhere1
        '
        Me.rdbWhere1.AutoColor = True
        Me.rdbWhere1.AutoSize = True
        Me.rdbWhere1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdbWhere1.Location = New System.Drawing.Point(110, 3)
        Me.rdbWhere1.Name = "rdbWhere1"
        Me.rdbWhere1.Size = New System.Drawing.Size(150, 19)
        Me.rdbWhere1.TabIndex = 1
        Me.rdbWhere1.Text = "品番（ItemC）"
        Me.rdbWhere1.UseVisualStyleBackColor = True
        Me.rdbWhere1.Value = "1"
        '
        'ExLabel5
        '
        Me.ExLabel5.AutoColor = True
        Me.ExLabel5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel5.ForeColor = System.Drawing.Color.Black
        Me.ExLabel5.Location = New System.Drawing.Point(12, 156)
        Me.ExLabel5.Name = "ExLabel5"
        Me.ExLabel5.Size = New System.Drawing.Size(110, 25)
        Me.ExLabel5.TabIndex = 102
        Me.ExLabel5.Text = "取込日"
        Me.ExLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dte_SyoriYmdStart
        '
        Me.dte_SyoriYmdStart.AutoColor = True
        Me.dte_SyoriYmdStart.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_SyoriYmdStart.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.dte_SyoriYmdStart.Location = New System.Drawing.Point(122, 156)
        Me.dte_SyoriYmdStart.Name = "dte_SyoriYmdStart"
        Me.dte_SyoriYmdStart.Size = New System.Drawing.Size(130, 25)
        Me.dte_SyoriYmdStart.Spin.AllowSpin = False
        Me.dte_SyoriYmdStart.TabIndex = 2
        '
        'ExLabel12
        '
        Me.ExLabel12.AutoColor = True
        Me.ExLabel12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel12.ForeColor = System.Drawing.Color.Black
        Me.ExLabel12.Location = New System.Drawing.Point(256, 156)
        Me.ExLabel12.Name = "ExLabel12"
        Me.ExLabel12.Size = New System.Drawing.Size(30, 25)
        Me.ExLabel12.TabIndex = 103
        Me.ExLabel12.Text = "～"
        Me.ExLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ExLabel12.Visible = False
        '
        'dte_SyoriYmdEnd
        '
        Me.dte_SyoriYmdEnd.AutoColor = True
        Me.dte_SyoriYmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_SyoriYmdEnd.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.dte_SyoriYmdEnd.Location = New System.Drawing.Point(290, 156)
        Me.dte_SyoriYmdEnd.Name = "dte_SyoriYmdEnd"
        Me.dte_SyoriYmdEnd.Size = New System.Drawing.Size(130, 25)
        Me.dte_SyoriYmdEnd.Spin.AllowSpin = False
        Me.dte_SyoriYmdEnd.TabIndex = 3
        Me.dte_SyoriYmdEnd.Visible = False
        '
        'ExLabel2
        '
        Me.ExLabel2.AutoColor = True
        Me.ExLabel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel2.ForeColor = System.Drawing.Color.Black
        Me.ExLabel2.Location = New System.Drawing.Point(12, 156)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(110, 25)
        Me.ExLabel2.TabIndex = 104
        Me.ExLabel2.Text = "ItemC"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ExLabel2.Visible = False
        '
        'txt_Hinban
        '
        Me.txt_Hinban.AutoColor = True
        Me.txt_Hinban.DropDown.AllowDrop = False
        Me.txt_Hinban.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Hinban.HighlightText = True
        Me.txt_Hinban.Location = New System.Drawing.Point(122, 156)
        Me.txt_Hinban.Name = "txt_Hinban"
        Me.txt_Hinban.Size = New System.Drawing.Size(200, 25)
        Me.txt_Hinban.TabIndex = 4
        Me.txt_Hinban.Visible = False
        '
        'btnCopy
        '
        Me.btnCopy.AutoColor = True
        Me.btnCopy.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopy.FlatAppearance.BorderSize = 0
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy.ForeColor = System.Drawing.Color.White
        Me.btnCopy.Location = New System.Drawing.Point(600, 92)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(120, 50)
        Me.btnCopy.TabIndex = 5
        Me.btnCopy.TabStop = False
        Me.btnCopy.Text = "一括編集"
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnAsortKeisanSuryo
        '
        Me.btnAsortKeisanSuryo.AutoColor = True
        Me.btnAsortKeisanSuryo.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAsortKeisanSuryo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAsortKeisanSuryo.FlatAppearance.BorderSize = 0
        Me.btnAsortKeisanSuryo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAsortKeisanSuryo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAsortKeisanSuryo.ForeColor = System.Drawing.Color.White
        Me.btnAsortKeisanSuryo.Location = New System.Drawing.Point(730, 92)
        Me.btnAsortKeisanSuryo.Name = "btnAsortKeisanSuryo"
        Me.btnAsortKeisanSuryo.Size = New System.Drawing.Size(120, 50)
        Me.btnAsortKeisanSuryo.TabIndex = 6
        Me.btnAsortKeisanSuryo.TabStop = False
        Me.btnAsortKeisanSuryo.Text = "再計算"
        Me.btnAsortKeisanSuryo.UseVisualStyleBackColor = False
        '
        'ExLabel3
        '
        Me.ExLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel3.ForeColor = System.Drawing.Color.Black
        Me.ExLabel3.Location = New System.Drawing.Point(600, 146)
        Me.ExLabel3.Name = "ExLabel3"
        Me.ExLabel3.Size = New System.Drawing.Size(430, 20)
        Me.ExLabel3.TabIndex = 105
        Me.ExLabel3.Text = "一括編集：○を付けた行が対象です（右クリック可）"
        Me.ExLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel4
        '
        Me.ExLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel4.ForeColor = System.Drawing.Color.Black
        Me.ExLabel4.Location = New System.Drawing.Point(600, 168)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(430, 20)
        Me.ExLabel4.TabIndex = 106
        Me.ExLabel4.Text = "再計算：アソートで計算数量が０の行が対象です"
        Me.ExLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 186)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 20)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'MenuAction
        '
        Me.MenuAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAction1, Me.MenuAction2, Me.menuActionBar1, Me.MenuAction3, Me.MenuAction4})
        Me.MenuAction.Name = "MenuAction"
        Me.MenuAction.Size = New System.Drawing.Size(161, 98)
        '
        'MenuAction1
        '
        Me.MenuAction1.Name = "MenuAction1"
        Me.MenuAction1.Text = "○付ける"
        '
        'MenuAction2
        '
        Me.MenuAction2.Name = "MenuAction2"
        Me.MenuAction2.Text = "○外す"
        '
        'menuActionBar1
        '
        Me.menuActionBar1.Name = "menuActionBar1"
        '
        'MenuAction3
        '
        Me.MenuAction3.Name = "MenuAction3"
        Me.MenuAction3.Text = "全て○付ける"
        '
        'MenuAction4
        '
        Me.MenuAction4.Name = "MenuAction4"
        Me.MenuAction4.Text = "全て○外す"
        '
        'MSE102
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1050, 697)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.ExLabel3)
        Me.Controls.Add(Me.btnAsortKeisanSuryo)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.txt_Hinban)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.dte_SyoriYmdEnd)
        Me.Controls.Add(Me.ExLabel12)
        Me.Controls.Add(Me.dte_SyoriYmdStart)
        Me.Controls.Add(Me.ExLabel5)
        Me.Controls.Add(Me.pnl_Joken)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.pnl_TorihikiKbn)
        Me.Controls.Add(Me.ExLabel35)
        Me.Controls.Add(Me.spdList)
        Me.Name = "MSE102"
        Me.Text = "取込データ編集"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel35, 0)
        Me.Controls.SetChildIndex(Me.pnl_TorihikiKbn, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.pnl_Joken, 0)
        Me.Controls.SetChildIndex(Me.ExLabel5, 0)
        Me.Controls.SetChildIndex(Me.dte_SyoriYmdStart, 0)
        Me.Controls.SetChildIndex(Me.ExLabel12, 0)
        Me.Controls.SetChildIndex(Me.dte_SyoriYmdEnd, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.txt_Hinban, 0)
        Me.Controls.SetChildIndex(Me.btnCopy, 0)
        Me.Controls.SetChildIndex(Me.btnAsortKeisanSuryo, 0)
        Me.Controls.SetChildIndex(Me.ExLabel3, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dte_SyoriYmdStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dte_SyoriYmdEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_TorihikiKbn.ResumeLayout(False)
        Me.pnl_TorihikiKbn.PerformLayout()
        Me.pnl_Joken.ResumeLayout(False)
        Me.pnl_Joken.PerformLayout()
        Me.MenuAction.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
