Partial Class MSE102_EDIT
    Inherits CommonForm.CustomForm

    '''<summary>
    '''デザイナー サポートに必要なメソッドです。
    '''このメソッドの内容をコード エディターで変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeHeaderAndSizes()

        Me.spdSheet.RowHeader.Cells.Get(34, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(34, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(34, 0).Value = "値２２"
        Me.spdSheet.RowHeader.Cells.Get(34, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(35, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(35, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(35, 0).Value = "値２３"
        Me.spdSheet.RowHeader.Cells.Get(35, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(36, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(36, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(36, 0).Value = "値２４"
        Me.spdSheet.RowHeader.Cells.Get(36, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(37, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(37, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(37, 0).Value = "値３１"
        Me.spdSheet.RowHeader.Cells.Get(37, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(38, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(38, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(38, 0).Value = "値３２"
        Me.spdSheet.RowHeader.Cells.Get(38, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(39, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(39, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(39, 0).Value = "値３３"
        Me.spdSheet.RowHeader.Cells.Get(39, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(40, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(40, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(40, 0).Value = "値３４"
        Me.spdSheet.RowHeader.Cells.Get(40, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(41, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(41, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(41, 0).Value = "値４１"
        Me.spdSheet.RowHeader.Cells.Get(41, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(42, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(42, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(42, 0).Value = "値４２"
        Me.spdSheet.RowHeader.Cells.Get(42, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(43, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(43, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(43, 0).Value = "値４３"
        Me.spdSheet.RowHeader.Cells.Get(43, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(44, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(44, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(44, 0).Value = "値４４"
        Me.spdSheet.RowHeader.Cells.Get(44, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(45, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(45, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(45, 0).Value = "値５１"
        Me.spdSheet.RowHeader.Cells.Get(45, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(46, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(46, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(46, 0).Value = "値５２"
        Me.spdSheet.RowHeader.Cells.Get(46, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(47, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(47, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(47, 0).Value = "値５３"
        Me.spdSheet.RowHeader.Cells.Get(47, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(48, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(48, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(48, 0).Value = "値５４"
        Me.spdSheet.RowHeader.Cells.Get(48, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(49, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(49, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(49, 0).Value = "値６１"
        Me.spdSheet.RowHeader.Cells.Get(49, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(50, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(50, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(50, 0).Value = "値６２"
        Me.spdSheet.RowHeader.Cells.Get(50, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(51, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(51, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(51, 0).Value = "値６３"
        Me.spdSheet.RowHeader.Cells.Get(51, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(52, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(52, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(52, 0).Value = "値６４"
        Me.spdSheet.RowHeader.Cells.Get(52, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(53, 0).Value = "合計"
        Me.spdSheet.RowHeader.Cells.Get(54, 0).Value = "EffectiveDate"
        Me.spdSheet.RowHeader.Cells.Get(55, 0).Value = "RegisterDay"
        Me.spdSheet.RowHeader.Cells.Get(56, 0).Value = "入数"
        Me.spdSheet.RowHeader.Cells.Get(57, 0).Value = "品番"
        Me.spdSheet.RowHeader.Cells.Get(58, 0).Value = "品名"
        Me.spdSheet.RowHeader.Cells.Get(59, 0).Value = "サイズ"
        Me.spdSheet.RowHeader.Cells.Get(60, 0).Value = "色"
        Me.spdSheet.RowHeader.Cells.Get(61, 0).Value = "ＳＫＵコード"
        Me.spdSheet.RowHeader.Cells.Get(62, 0).Value = "ＪＡＮコード"
        Me.spdSheet.RowHeader.Cells.Get(63, 0).Value = "物流コード"
        Me.spdSheet.RowHeader.Cells.Get(64, 0).Value = "ベンダーコード"
        Me.spdSheet.RowHeader.Cells.Get(65, 0).Value = "サブコード１"
        Me.spdSheet.RowHeader.Cells.Get(66, 0).Value = "サブコード２"
        Me.spdSheet.RowHeader.Cells.Get(67, 0).Value = "ケース入数"
        Me.spdSheet.RowHeader.Cells.Get(68, 0).Value = "原価"
        Me.spdSheet.RowHeader.Cells.Get(69, 0).Value = "ハリマ売価"
        Me.spdSheet.RowHeader.Cells.Get(70, 0).Value = "西松屋売価１"
        Me.spdSheet.RowHeader.Cells.Get(71, 0).Value = "西松屋売価２"
        Me.spdSheet.RowHeader.Cells.Get(72, 0).Value = "西松屋売価３"
        Me.spdSheet.RowHeader.Cells.Get(73, 0).Value = "ハリマ登録日"
        Me.spdSheet.RowHeader.Cells.Get(74, 0).Value = "初回納品日"
        Me.spdSheet.RowHeader.Cells.Get(75, 0).Value = "計画数量"
        Me.spdSheet.RowHeader.Cells.Get(76, 0).Value = "総セット数"
        Me.spdSheet.RowHeader.Cells.Get(77, 0).Value = "有効年月日"
        Me.spdSheet.RowHeader.Cells.Get(78, 0).Value = "季節区分"
        Me.spdSheet.RowHeader.Cells.Get(79, 0).Value = "商品区分"
        Me.spdSheet.RowHeader.Cells.Get(80, 0).Value = "ブランドコード"
        Me.spdSheet.RowHeader.Cells.Get(81, 0).Value = "アソート区分"
        Me.spdSheet.RowHeader.Cells.Get(82, 0).Value = "アソート組枚数"
        Me.spdSheet.RowHeader.Cells.Get(83, 0).Value = "賞味期限区分"
        Me.spdSheet.RowHeader.Cells.Get(84, 0).Value = "値付区分"
        Me.spdSheet.RowHeader.Cells.Get(85, 0).Value = "値付区分更新日"
        Me.spdSheet.RowHeader.Cells.Get(86, 0).Value = "廃番区分"
        Me.spdSheet.RowHeader.Cells.Get(87, 0).Value = "廃番区分更新日"
        Me.spdSheet.RowHeader.Cells.Get(88, 0).Value = "西松屋修正日"
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Columns.Get(0).Width = 200.0!
        Me.spdSheet.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spdSheet.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.Rows.Get(0).Height = 25.0!
        Me.spdSheet.Rows.Get(0).Label = "ItemC"
        Me.spdSheet.Rows.Get(1).Height = 25.0!
        Me.spdSheet.Rows.Get(1).Label = "ItemName"
        Me.spdSheet.Rows.Get(2).Height = 25.0!
        Me.spdSheet.Rows.Get(2).Label = "Price"
        Me.spdSheet.Rows.Get(3).Height = 25.0!
        Me.spdSheet.Rows.Get(3).Label = "MakerCD"
        Me.spdSheet.Rows.Get(4).Height = 25.0!
        Me.spdSheet.Rows.Get(4).Label = "JanCode"
        Me.spdSheet.Rows.Get(5).Height = 25.0!
        Me.spdSheet.Rows.Get(5).Label = "CustomerCD"
        Me.spdSheet.Rows.Get(6).Height = 25.0!
        Me.spdSheet.Rows.Get(6).Label = "CustomerName"
        Me.spdSheet.Rows.Get(7).Height = 25.0!
        Me.spdSheet.Rows.Get(7).Label = "Size1"
        Me.spdSheet.Rows.Get(8).Height = 25.0!
        Me.spdSheet.Rows.Get(8).Label = "Size1名称"
        Me.spdSheet.Rows.Get(9).Height = 25.0!
        Me.spdSheet.Rows.Get(9).Label = "Size1Ａ"
        Me.spdSheet.Rows.Get(10).Height = 25.0!
        Me.spdSheet.Rows.Get(10).Label = "Size2"
        Me.spdSheet.Rows.Get(11).Height = 25.0!
        Me.spdSheet.Rows.Get(11).Label = "Size2名称"
        Me.spdSheet.Rows.Get(12).Height = 25.0!
        Me.spdSheet.Rows.Get(12).Label = "Size2Ａ"
        Me.spdSheet.Rows.Get(13).Height = 25.0!
        Me.spdSheet.Rows.Get(13).Label = "Size3"
        Me.spdSheet.Rows.Get(14).Height = 25.0!
        Me.spdSheet.Rows.Get(14).Label = "Size3名称"
        Me.spdSheet.Rows.Get(15).Height = 25.0!
        Me.spdSheet.Rows.Get(15).Label = "Size3Ａ"
        Me.spdSheet.Rows.Get(16).Height = 25.0!
        Me.spdSheet.Rows.Get(16).Label = "Size4"
        Me.spdSheet.Rows.Get(17).Height = 25.0!
        Me.spdSheet.Rows.Get(17).Label = "Size4名称"
        Me.spdSheet.Rows.Get(18).Height = 25.0!
        Me.spdSheet.Rows.Get(18).Label = "Size4Ａ"
        Me.spdSheet.Rows.Get(19).Height = 25.0!
        Me.spdSheet.Rows.Get(19).Label = "Size5"
        Me.spdSheet.Rows.Get(20).Height = 25.0!
        Me.spdSheet.Rows.Get(20).Label = "Size5名称"
        Me.spdSheet.Rows.Get(21).Height = 25.0!
        Me.spdSheet.Rows.Get(21).Label = "Size5Ａ"
        Me.spdSheet.Rows.Get(22).Height = 25.0!
        Me.spdSheet.Rows.Get(22).Label = "Size6"
        Me.spdSheet.Rows.Get(23).Height = 25.0!
        Me.spdSheet.Rows.Get(23).Label = "Size6名称"
        Me.spdSheet.Rows.Get(24).Height = 25.0!
        Me.spdSheet.Rows.Get(24).Label = "Size6Ａ"
        Me.spdSheet.Rows.Get(25).Height = 25.0!
        Me.spdSheet.Rows.Get(25).Label = "Color1"
        Me.spdSheet.Rows.Get(26).Height = 25.0!
        Me.spdSheet.Rows.Get(26).Label = "Color2"
        Me.spdSheet.Rows.Get(27).Height = 25.0!
        Me.spdSheet.Rows.Get(27).Label = "Color3"
        Me.spdSheet.Rows.Get(28).Height = 25.0!
        Me.spdSheet.Rows.Get(28).Label = "Color4"
        Me.spdSheet.Rows.Get(29).Height = 25.0!
        Me.spdSheet.Rows.Get(29).Label = "値１１"
        Me.spdSheet.Rows.Get(30).Height = 25.0!
        Me.spdSheet.Rows.Get(30).Label = "値１２"
        Me.spdSheet.Rows.Get(31).Height = 25.0!
        Me.spdSheet.Rows.Get(31).Label = "値１３"
        Me.spdSheet.Rows.Get(32).Height = 25.0!
        Me.spdSheet.Rows.Get(32).Label = "値１４"
        Me.spdSheet.Rows.Get(33).Height = 25.0!
        Me.spdSheet.Rows.Get(33).Label = "値２１"
        Me.spdSheet.Rows.Get(34).Height = 25.0!
        Me.spdSheet.Rows.Get(34).Label = "値２２"
        Me.spdSheet.Rows.Get(35).Height = 25.0!
        Me.spdSheet.Rows.Get(35).Label = "値２３"
        Me.spdSheet.Rows.Get(36).Height = 25.0!
        Me.spdSheet.Rows.Get(36).Label = "値２４"
        Me.spdSheet.Rows.Get(37).Height = 25.0!
        Me.spdSheet.Rows.Get(37).Label = "値３１"
        Me.spdSheet.Rows.Get(38).Height = 25.0!
        Me.spdSheet.Rows.Get(38).Label = "値３２"
        Me.spdSheet.Rows.Get(39).Height = 25.0!
        Me.spdSheet.Rows.Get(39).Label = "値３３"
        Me.spdSheet.Rows.Get(39).Locked = False
        Me.spdSheet.Rows.Get(40).Height = 25.0!
        Me.spdSheet.Rows.Get(40).Label = "値３４"
        Me.spdSheet.Rows.Get(41).Height = 25.0!
        Me.spdSheet.Rows.Get(41).Label = "値４１"
        Me.spdSheet.Rows.Get(42).Height = 25.0!
        Me.spdSheet.Rows.Get(42).Label = "値４２"
        Me.spdSheet.Rows.Get(43).Height = 25.0!
        Me.spdSheet.Rows.Get(43).Label = "値４３"
        Me.spdSheet.Rows.Get(44).Height = 25.0!
        Me.spdSheet.Rows.Get(44).Label = "値４４"
        Me.spdSheet.Rows.Get(45).Height = 25.0!
        Me.spdSheet.Rows.Get(45).Label = "値５１"
        Me.spdSheet.Rows.Get(46).Height = 25.0!
        Me.spdSheet.Rows.Get(46).Label = "値５２"
        Me.spdSheet.Rows.Get(47).Height = 25.0!
        Me.spdSheet.Rows.Get(47).Label = "値５３"
        Me.spdSheet.Rows.Get(48).Height = 25.0!
        Me.spdSheet.Rows.Get(48).Label = "値５４"
        Me.spdSheet.Rows.Get(49).Height = 25.0!
        Me.spdSheet.Rows.Get(49).Label = "値６１"
        Me.spdSheet.Rows.Get(50).Height = 25.0!
        Me.spdSheet.Rows.Get(50).Label = "値６２"
        Me.spdSheet.Rows.Get(51).Height = 25.0!
        Me.spdSheet.Rows.Get(51).Label = "値６３"
        Me.spdSheet.Rows.Get(51).Locked = False
        Me.spdSheet.Rows.Get(52).Height = 25.0!
        Me.spdSheet.Rows.Get(52).Label = "値６４"
        Me.spdSheet.Rows.Get(53).Height = 25.0!
        Me.spdSheet.Rows.Get(53).Label = "合計"
        Me.spdSheet.Rows.Get(54).Height = 25.0!
        Me.spdSheet.Rows.Get(54).Label = "EffectiveDate"
        Me.spdSheet.Rows.Get(55).Height = 25.0!
        Me.spdSheet.Rows.Get(55).Label = "RegisterDay"
        Me.spdSheet.Rows.Get(56).Height = 25.0!
        Me.spdSheet.Rows.Get(56).Label = "入数"
        Me.spdSheet.Rows.Get(57).Height = 25.0!
        Me.spdSheet.Rows.Get(57).Label = "品番"
        Me.spdSheet.Rows.Get(58).Height = 25.0!
        Me.spdSheet.Rows.Get(58).Label = "品名"
        Me.spdSheet.Rows.Get(59).Height = 25.0!
        Me.spdSheet.Rows.Get(59).Label = "サイズ"
        Me.spdSheet.Rows.Get(60).Height = 25.0!
        Me.spdSheet.Rows.Get(60).Label = "色"
        Me.spdSheet.Rows.Get(61).Height = 25.0!
        Me.spdSheet.Rows.Get(61).Label = "ＳＫＵコード"
        Me.spdSheet.Rows.Get(62).Height = 25.0!
        Me.spdSheet.Rows.Get(62).Label = "ＪＡＮコード"
        Me.spdSheet.Rows.Get(63).Height = 25.0!
        Me.spdSheet.Rows.Get(63).Label = "物流コード"
        Me.spdSheet.Rows.Get(64).Height = 25.0!
        Me.spdSheet.Rows.Get(64).Label = "ベンダーコード"
        Me.spdSheet.Rows.Get(65).Height = 25.0!
        Me.spdSheet.Rows.Get(65).Label = "サブコード１"
        Me.spdSheet.Rows.Get(66).Height = 25.0!
        Me.spdSheet.Rows.Get(66).Label = "サブコード２"
        Me.spdSheet.Rows.Get(67).Height = 25.0!
        Me.spdSheet.Rows.Get(67).Label = "ケース入数"
        Me.spdSheet.Rows.Get(68).Height = 25.0!
        Me.spdSheet.Rows.Get(68).Label = "原価"
        Me.spdSheet.Rows.Get(69).Height = 25.0!
        Me.spdSheet.Rows.Get(69).Label = "ハリマ売価"
        Me.spdSheet.Rows.Get(70).Height = 25.0!
        Me.spdSheet.Rows.Get(70).Label = "西松屋売価１"
        Me.spdSheet.Rows.Get(71).Height = 25.0!
        Me.spdSheet.Rows.Get(71).Label = "西松屋売価２"
        Me.spdSheet.Rows.Get(72).Height = 25.0!
        Me.spdSheet.Rows.Get(72).Label = "西松屋売価３"
        Me.spdSheet.Rows.Get(73).Height = 25.0!
        Me.spdSheet.Rows.Get(73).Label = "ハリマ登録日"
        Me.spdSheet.Rows.Get(74).Height = 25.0!
        Me.spdSheet.Rows.Get(74).Label = "初回納品日"
        Me.spdSheet.Rows.Get(75).Height = 25.0!
        Me.spdSheet.Rows.Get(75).Label = "計画数量"
        Me.spdSheet.Rows.Get(76).Height = 25.0!
        Me.spdSheet.Rows.Get(76).Label = "総セット数"
        Me.spdSheet.Rows.Get(77).Height = 25.0!
        Me.spdSheet.Rows.Get(77).Label = "有効年月日"
        Me.spdSheet.Rows.Get(78).Height = 25.0!
        Me.spdSheet.Rows.Get(78).Label = "季節区分"
        Me.spdSheet.Rows.Get(79).Height = 25.0!
        Me.spdSheet.Rows.Get(79).Label = "商品区分"
        Me.spdSheet.Rows.Get(80).Height = 25.0!
        Me.spdSheet.Rows.Get(80).Label = "ブランドコード"
        Me.spdSheet.Rows.Get(81).Height = 25.0!
        Me.spdSheet.Rows.Get(81).Label = "アソート区分"
        Me.spdSheet.Rows.Get(82).Height = 25.0!
        Me.spdSheet.Rows.Get(82).Label = "アソート組枚数"
        Me.spdSheet.Rows.Get(83).Height = 25.0!
        Me.spdSheet.Rows.Get(83).Label = "賞味期限区分"
        Me.spdSheet.Rows.Get(84).Height = 25.0!
        Me.spdSheet.Rows.Get(84).Label = "値付区分"
        Me.spdSheet.Rows.Get(85).Height = 25.0!
        Me.spdSheet.Rows.Get(85).Label = "値付区分更新日"
        Me.spdSheet.Rows.Get(86).Height = 25.0!
        Me.spdSheet.Rows.Get(86).Label = "廃番区分"
        Me.spdSheet.Rows.Get(87).Height = 25.0!
        Me.spdSheet.Rows.Get(87).Label = "廃番区分更新日"
        Me.spdSheet.Rows.Get(88).Height = 25.0!
        Me.spdSheet.Rows.Get(88).Label = "西松屋修正日"
        Me.spdSheet.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Gray)
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        '
        'ExLabel9
        '
        Me.ExLabel9.AutoColor = True
        Me.ExLabel9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel9.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel9.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExLabel9.IsKey = False
        Me.ExLabel9.IsKeyEnabled = False
        Me.ExLabel9.Location = New System.Drawing.Point(461, 58)
        Me.ExLabel9.Name = "ExLabel9"
        Me.ExLabel9.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel9.TabIndex = 210
        Me.ExLabel9.Text = "取引区分"
        Me.ExLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_TorihikiKbn
        '
        Me.dsp_TorihikiKbn.AutoColor = False
        Me.dsp_TorihikiKbn.BackColor = System.Drawing.Color.Gray
        Me.dsp_TorihikiKbn.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_TorihikiKbn.FocusColor = System.Drawing.Color.Empty
        Me.dsp_TorihikiKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_TorihikiKbn.ForeColor = System.Drawing.Color.White
        Me.dsp_TorihikiKbn.IsKey = False
        Me.dsp_TorihikiKbn.IsKeyEnabled = False
        Me.dsp_TorihikiKbn.Location = New System.Drawing.Point(622, 57)
        Me.dsp_TorihikiKbn.Name = "dsp_TorihikiKbn"
        Me.dsp_TorihikiKbn.Size = New System.Drawing.Size(187, 25)
        Me.dsp_TorihikiKbn.TabIndex = 211
        Me.dsp_TorihikiKbn.Text = "アソートサイズ１２"
        Me.dsp_TorihikiKbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel11
        '
        Me.ExLabel11.AutoColor = True
        Me.ExLabel11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel11.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel11.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExLabel11.IsKey = False
        Me.ExLabel11.IsKeyEnabled = False
        Me.ExLabel11.Location = New System.Drawing.Point(461, 84)
        Me.ExLabel11.Name = "ExLabel11"
        Me.ExLabel11.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel11.TabIndex = 212
        Me.ExLabel11.Text = "管理番号"
        Me.ExLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_KanriNo
        '
        Me.dsp_KanriNo.AutoColor = False
        Me.dsp_KanriNo.BackColor = System.Drawing.Color.Gray
        Me.dsp_KanriNo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_KanriNo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_KanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_KanriNo.ForeColor = System.Drawing.Color.White
        Me.dsp_KanriNo.IsKey = False
        Me.dsp_KanriNo.IsKeyEnabled = False
        Me.dsp_KanriNo.Location = New System.Drawing.Point(622, 84)
        Me.dsp_KanriNo.Name = "dsp_KanriNo"
        Me.dsp_KanriNo.Size = New System.Drawing.Size(187, 25)
        Me.dsp_KanriNo.TabIndex = 213
        Me.dsp_KanriNo.Text = "XXXXXXXX"
        Me.dsp_KanriNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel10
        '
        Me.ExLabel10.AutoColor = True
        Me.ExLabel10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel10.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel10.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExLabel10.IsKey = False
        Me.ExLabel10.IsKeyEnabled = False
        Me.ExLabel10.Location = New System.Drawing.Point(806, 559)
        Me.ExLabel10.Name = "ExLabel10"
        Me.ExLabel10.Size = New System.Drawing.Size(137, 25)
        Me.ExLabel10.TabIndex = 214
        Me.ExLabel10.Text = "複写区分"
        Me.ExLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel12
        '
        Me.ExLabel12.AutoColor = True
        Me.ExLabel12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel12.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel12.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExLabel12.IsKey = False
        Me.ExLabel12.IsKeyEnabled = False
        Me.ExLabel12.Location = New System.Drawing.Point(806, 529)
        Me.ExLabel12.Name = "ExLabel12"
        Me.ExLabel12.Size = New System.Drawing.Size(138, 25)
        Me.ExLabel12.TabIndex = 215
        Me.ExLabel12.Text = "発注書　管理番号"
        Me.ExLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_FukusyaKbn
        '
        Me.dsp_FukusyaKbn.AutoColor = False
        Me.dsp_FukusyaKbn.BackColor = System.Drawing.Color.Gray
        Me.dsp_FukusyaKbn.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_FukusyaKbn.FocusColor = System.Drawing.Color.Empty
        Me.dsp_FukusyaKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_FukusyaKbn.ForeColor = System.Drawing.Color.White
        Me.dsp_FukusyaKbn.IsKey = False
        Me.dsp_FukusyaKbn.IsKeyEnabled = False
        Me.dsp_FukusyaKbn.Location = New System.Drawing.Point(944, 559)
        Me.dsp_FukusyaKbn.Name = "dsp_FukusyaKbn"
        Me.dsp_FukusyaKbn.Size = New System.Drawing.Size(115, 25)
        Me.dsp_FukusyaKbn.TabIndex = 216
        Me.dsp_FukusyaKbn.Text = "複写"
        Me.dsp_FukusyaKbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_HachusyoKanriNo
        '
        Me.dsp_HachusyoKanriNo.AutoColor = False
        Me.dsp_HachusyoKanriNo.BackColor = System.Drawing.Color.Gray
        Me.dsp_HachusyoKanriNo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_HachusyoKanriNo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_HachusyoKanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_HachusyoKanriNo.ForeColor = System.Drawing.Color.White
        Me.dsp_HachusyoKanriNo.IsKey = False
        Me.dsp_HachusyoKanriNo.IsKeyEnabled = False
        Me.dsp_HachusyoKanriNo.Location = New System.Drawing.Point(945, 528)
        Me.dsp_HachusyoKanriNo.Name = "dsp_HachusyoKanriNo"
        Me.dsp_HachusyoKanriNo.Size = New System.Drawing.Size(115, 25)
        Me.dsp_HachusyoKanriNo.TabIndex = 217
        Me.dsp_HachusyoKanriNo.Text = "1234567890"
        Me.dsp_HachusyoKanriNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_EdaNo
        '
        Me.dsp_EdaNo.AutoColor = False
        Me.dsp_EdaNo.BackColor = System.Drawing.Color.Gray
        Me.dsp_EdaNo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_EdaNo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_EdaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_EdaNo.ForeColor = System.Drawing.Color.White
        Me.dsp_EdaNo.IsKey = False
        Me.dsp_EdaNo.IsKeyEnabled = False
        Me.dsp_EdaNo.Location = New System.Drawing.Point(815, 84)
        Me.dsp_EdaNo.Name = "dsp_EdaNo"
        Me.dsp_EdaNo.Size = New System.Drawing.Size(62, 25)
        Me.dsp_EdaNo.TabIndex = 218
        Me.dsp_EdaNo.Text = "XXXXXXXX"
        Me.dsp_EdaNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.dsp_EdaNo.Visible = False
        '
        'ExLabel14
        '
        Me.ExLabel14.AutoColor = True
        Me.ExLabel14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel14.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel14.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel14.ForeColor = System.Drawing.Color.Black
        Me.ExLabel14.IsKey = False
        Me.ExLabel14.IsKeyEnabled = False
        Me.ExLabel14.Location = New System.Drawing.Point(460, 561)
        Me.ExLabel14.Name = "ExLabel14"
        Me.ExLabel14.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel14.TabIndex = 220
        Me.ExLabel14.Text = "納　期"
        Me.ExLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dte_NokiYmd
        '
        Me.dte_NokiYmd.AutoColor = True
        Me.dte_NokiYmd.DefaultColor = System.Drawing.Color.Empty
        Me.dte_NokiYmd.FocusColor = System.Drawing.Color.Empty
        Me.dte_NokiYmd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_NokiYmd.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.dte_NokiYmd.IsKey = True
        Me.dte_NokiYmd.IsKeyEnabled = True
        Me.dte_NokiYmd.Location = New System.Drawing.Point(619, 560)
        Me.dte_NokiYmd.Name = "dte_NokiYmd"
        Me.dte_NokiYmd.Size = New System.Drawing.Size(170, 24)
        Me.dte_NokiYmd.Spin.AllowSpin = False
        Me.dte_NokiYmd.TabIndex = 26
        Me.dte_NokiYmd.Value = New Date(2009, 10, 15, 14, 47, 38, 0)
        '
        'ExLabel15
        '
        Me.ExLabel15.AutoColor = False
        Me.ExLabel15.BackColor = System.Drawing.SystemColors.Control
        Me.ExLabel15.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel15.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel15.ForeColor = System.Drawing.Color.Black
        Me.ExLabel15.IsKey = False
        Me.ExLabel15.IsKeyEnabled = False
        Me.ExLabel15.Location = New System.Drawing.Point(443, 594)
        Me.ExLabel15.Name = "ExLabel15"
        Me.ExLabel15.Size = New System.Drawing.Size(624, 57)
        Me.ExLabel15.TabIndex = 221
        Me.ExLabel15.Text = "複写機能とは..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "取り込んだデータとは別に同様のデータを派生させる際に利用します。（通常は使用しませ" & _
    "ん。）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "尚、複写は全項目をコピーし、計算" & _
    "数量以外は左記の値で更新します。（計算数量はゼロで更新）"
        Me.ExLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_AsortKbn
        '
        Me.pnl_AsortKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_AsortKbn.Controls.Add(Me.rdb2)
        Me.pnl_AsortKbn.Controls.Add(Me.rdb0)
        Me.pnl_AsortKbn.Location = New System.Drawing.Point(620, 300)
        Me.pnl_AsortKbn.Name = "pnl_AsortKbn"
        Me.pnl_AsortKbn.Size = New System.Drawing.Size(330, 25)
        Me.pnl_AsortKbn.TabIndex = 6
        Me.pnl_AsortKbn.TabStop = True
        '
        'rdb2
        '
        Me.rdb2.AutoColor = True
        Me.rdb2.AutoSize = True
        Me.rdb2.DefaultColor = System.Drawing.Color.Empty
        Me.rdb2.FocusColor = System.Drawing.Color.Empty
        Me.rdb2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb2.IsKey = True
        Me.rdb2.IsKeyEnabled = True
        Me.rdb2.Location = New System.Drawing.Point(125, 1)
        Me.rdb2.Name = "rdb2"
        Me.rdb2.Size = New System.Drawing.Size(105, 19)
        Me.rdb2.TabIndex = 3
        Me.rdb2.Text = "サイズ１２"
        Me.rdb2.UseVisualStyleBackColor = True
        Me.rdb2.Value = "1"
        '
        'rdb0
        '
        Me.rdb0.AutoColor = True
        Me.rdb0.AutoSize = True
        Me.rdb0.Checked = True
        Me.rdb0.DefaultColor = System.Drawing.Color.Empty
        Me.rdb0.FocusColor = System.Drawing.Color.Empty
        Me.rdb0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdb0.IsKey = True
        Me.rdb0.IsKeyEnabled = True
        Me.rdb0.Location = New System.Drawing.Point(5, 1)
        Me.rdb0.Name = "rdb0"
        Me.rdb0.Size = New System.Drawing.Size(105, 19)
        Me.rdb0.TabIndex = 0
        Me.rdb0.TabStop = True
        Me.rdb0.Text = "通常サイズ"
        Me.rdb0.UseVisualStyleBackColor = True
        Me.rdb0.Value = "0"
        '
        'midashiAsort
        '
        Me.midashiAsort.AutoColor = True
        Me.midashiAsort.BackColor = System.Drawing.Color.LightSteelBlue
        Me.midashiAsort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.midashiAsort.DefaultColor = System.Drawing.Color.Empty
        Me.midashiAsort.FocusColor = System.Drawing.Color.Empty
        Me.midashiAsort.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.midashiAsort.ForeColor = System.Drawing.Color.Red
        Me.midashiAsort.IsKey = False
        Me.midashiAsort.IsKeyEnabled = False
        Me.midashiAsort.Location = New System.Drawing.Point(461, 300)
        Me.midashiAsort.Name = "midashiAsort"
        Me.midashiAsort.Size = New System.Drawing.Size(159, 25)
        Me.midashiAsort.TabIndex = 733
        Me.midashiAsort.Text = "アソートサイズ区分"
        Me.midashiAsort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'midashiSize
        '
        Me.midashiSize.AutoColor = True
        Me.midashiSize.BackColor = System.Drawing.Color.LightSteelBlue
        Me.midashiSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.midashiSize.DefaultColor = System.Drawing.Color.Empty
        Me.midashiSize.FocusColor = System.Drawing.Color.Empty
        Me.midashiSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.midashiSize.ForeColor = System.Drawing.Color.Black
        Me.midashiSize.IsKey = False
        Me.midashiSize.IsKeyEnabled = False
        Me.midashiSize.Location = New System.Drawing.Point(460, 334)
        Me.midashiSize.Name = "midashiSize"
        Me.midashiSize.Size = New System.Drawing.Size(159, 172)
        Me.midashiSize.TabIndex = 734
        Me.midashiSize.Text = "サイズ"
        Me.midashiSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'midashiSizeStart
        '
        Me.midashiSizeStart.AutoColor = True
        Me.midashiSizeStart.BackColor = System.Drawing.Color.LightSteelBlue
        Me.midashiSizeStart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.midashiSizeStart.DefaultColor = System.Drawing.Color.Empty
        Me.midashiSizeStart.FocusColor = System.Drawing.Color.Empty
        Me.midashiSizeStart.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.midashiSizeStart.ForeColor = System.Drawing.Color.Black
        Me.midashiSizeStart.IsKey = False
        Me.midashiSizeStart.IsKeyEnabled = False
        Me.midashiSizeStart.Location = New System.Drawing.Point(621, 334)
        Me.midashiSizeStart.Name = "midashiSizeStart"
        Me.midashiSizeStart.Size = New System.Drawing.Size(217, 25)
        Me.midashiSizeStart.TabIndex = 735
        Me.midashiSizeStart.Text = "通常"
        Me.midashiSizeStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Size1
        '
        Me.txt_Size1.AutoColor = True
        Me.txt_Size1.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size1.DropDown.AllowDrop = False
        Me.txt_Size1.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size1.HighlightText = True
        Me.txt_Size1.IsKey = False
        Me.txt_Size1.IsKeyEnabled = False
        Me.txt_Size1.IsZeroSupplement = False
        Me.txt_Size1.Location = New System.Drawing.Point(621, 359)
        Me.txt_Size1.Name = "txt_Size1"
        Me.txt_Size1.Size = New System.Drawing.Size(33, 25)
        Me.txt_Size1.TabIndex = 7
        Me.txt_Size1.Text = "99"
        '
        'txt_Size2
        '
        Me.txt_Size2.AutoColor = True
        Me.txt_Size2.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size2.DropDown.AllowDrop = False
        Me.txt_Size2.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size2.HighlightText = True
        Me.txt_Size2.IsKey = False
        Me.txt_Size2.IsKeyEnabled = False
        Me.txt_Size2.IsZeroSupplement = False
        Me.txt_Size2.Location = New System.Drawing.Point(621, 384)
        Me.txt_Size2.Name = "txt_Size2"
        Me.txt_Size2.Size = New System.Drawing.Size(33, 25)
        Me.txt_Size2.TabIndex = 10
        Me.txt_Size2.Text = "99"
        '
        'txt_Size3
        '
        Me.txt_Size3.AutoColor = True
        Me.txt_Size3.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size3.DropDown.AllowDrop = False
        Me.txt_Size3.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size3.HighlightText = True
        Me.txt_Size3.IsKey = False
        Me.txt_Size3.IsKeyEnabled = False
        Me.txt_Size3.IsZeroSupplement = False
        Me.txt_Size3.Location = New System.Drawing.Point(621, 409)
        Me.txt_Size3.Name = "txt_Size3"
        Me.txt_Size3.Size = New System.Drawing.Size(33, 25)
        Me.txt_Size3.TabIndex = 13
        Me.txt_Size3.Text = "99"
        '
        'txt_Size4
        '
        Me.txt_Size4.AutoColor = True
        Me.txt_Size4.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size4.DropDown.AllowDrop = False
        Me.txt_Size4.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size4.HighlightText = True
        Me.txt_Size4.IsKey = False
        Me.txt_Size4.IsKeyEnabled = False
        Me.txt_Size4.IsZeroSupplement = False
        Me.txt_Size4.Location = New System.Drawing.Point(621, 434)
        Me.txt_Size4.Name = "txt_Size4"
        Me.txt_Size4.Size = New System.Drawing.Size(33, 25)
        Me.txt_Size4.TabIndex = 16
        Me.txt_Size4.Text = "99"
        '
        'txt_Size6
        '
        Me.txt_Size6.AutoColor = True
        Me.txt_Size6.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size6.DropDown.AllowDrop = False
        Me.txt_Size6.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size6.HighlightText = True
        Me.txt_Size6.IsKey = False
        Me.txt_Size6.IsKeyEnabled = False
        Me.txt_Size6.IsZeroSupplement = False
        Me.txt_Size6.Location = New System.Drawing.Point(621, 483)
        Me.txt_Size6.Name = "txt_Size6"
        Me.txt_Size6.Size = New System.Drawing.Size(33, 25)
        Me.txt_Size6.TabIndex = 22
        Me.txt_Size6.Text = "99"
        '
        'txt_Size5
        '
        Me.txt_Size5.AutoColor = True
        Me.txt_Size5.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size5.DropDown.AllowDrop = False
        Me.txt_Size5.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size5.HighlightText = True
        Me.txt_Size5.IsKey = False
        Me.txt_Size5.IsKeyEnabled = False
        Me.txt_Size5.IsZeroSupplement = False
        Me.txt_Size5.Location = New System.Drawing.Point(621, 458)
        Me.txt_Size5.Name = "txt_Size5"
        Me.txt_Size5.Size = New System.Drawing.Size(33, 25)
        Me.txt_Size5.TabIndex = 19
        Me.txt_Size5.Text = "99"
        '
        'btn_SearchSize1
        '
        Me.btn_SearchSize1.AutoColor = True
        Me.btn_SearchSize1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SearchSize1.DefaultColor = System.Drawing.Color.Empty
        Me.btn_SearchSize1.FlatAppearance.BorderSize = 0
        Me.btn_SearchSize1.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_SearchSize1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SearchSize1.FocusColor = System.Drawing.Color.Empty
        Me.btn_SearchSize1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SearchSize1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SearchSize1.ImageKey = "さがす.png"
        Me.btn_SearchSize1.ImageList = Me.btnImgListSearch
        Me.btn_SearchSize1.ImageOffKey = "さがす.png"
        Me.btn_SearchSize1.ImageOnKey = "さがすON.png"
        Me.btn_SearchSize1.IsKey = False
        Me.btn_SearchSize1.IsKeyEnabled = False
        Me.btn_SearchSize1.Location = New System.Drawing.Point(651, 355)
        Me.btn_SearchSize1.Name = "btn_SearchSize1"
        Me.btn_SearchSize1.Size = New System.Drawing.Size(32, 29)
        Me.btn_SearchSize1.TabIndex = 743
        Me.btn_SearchSize1.TabStop = False
        Me.btn_SearchSize1.UseVisualStyleBackColor = False
        '
        'btn_SearchSize2
        '
        Me.btn_SearchSize2.AutoColor = True
        Me.btn_SearchSize2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SearchSize2.DefaultColor = System.Drawing.Color.Empty
        Me.btn_SearchSize2.FlatAppearance.BorderSize = 0
        Me.btn_SearchSize2.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_SearchSize2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SearchSize2.FocusColor = System.Drawing.Color.Empty
        Me.btn_SearchSize2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SearchSize2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SearchSize2.ImageKey = "さがす.png"
        Me.btn_SearchSize2.ImageList = Me.btnImgListSearch
        Me.btn_SearchSize2.ImageOffKey = "さがす.png"
        Me.btn_SearchSize2.ImageOnKey = "さがすON.png"
        Me.btn_SearchSize2.IsKey = False
        Me.btn_SearchSize2.IsKeyEnabled = False
        Me.btn_SearchSize2.Location = New System.Drawing.Point(651, 381)
        Me.btn_SearchSize2.Name = "btn_SearchSize2"
        Me.btn_SearchSize2.Size = New System.Drawing.Size(32, 29)
        Me.btn_SearchSize2.TabIndex = 745
        Me.btn_SearchSize2.TabStop = False
        Me.btn_SearchSize2.UseVisualStyleBackColor = False
        '
        'btn_SearchSize3
        '
        Me.btn_SearchSize3.AutoColor = True
        Me.btn_SearchSize3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SearchSize3.DefaultColor = System.Drawing.Color.Empty
        Me.btn_SearchSize3.FlatAppearance.BorderSize = 0
        Me.btn_SearchSize3.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_SearchSize3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SearchSize3.FocusColor = System.Drawing.Color.Empty
        Me.btn_SearchSize3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SearchSize3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SearchSize3.ImageKey = "さがす.png"
        Me.btn_SearchSize3.ImageList = Me.btnImgListSearch
        Me.btn_SearchSize3.ImageOffKey = "さがす.png"
        Me.btn_SearchSize3.ImageOnKey = "さがすON.png"
        Me.btn_SearchSize3.IsKey = False
        Me.btn_SearchSize3.IsKeyEnabled = False
        Me.btn_SearchSize3.Location = New System.Drawing.Point(651, 406)
        Me.btn_SearchSize3.Name = "btn_SearchSize3"
        Me.btn_SearchSize3.Size = New System.Drawing.Size(32, 29)
        Me.btn_SearchSize3.TabIndex = 747
        Me.btn_SearchSize3.TabStop = False

    End Sub

End Class
