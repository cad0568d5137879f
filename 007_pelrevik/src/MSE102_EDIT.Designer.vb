Partial Class MSE102_EDIT
    Inherits CommonForm.CustomForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE102_EDIT))
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAdd = New CommonControl.ExCustomButton()
        Me.btnImgList80 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnClose = New CommonControl.ExCustomButton()
        Me.ExLabel3 = New CommonControl.ExLabel()
        Me.ExLabel4 = New CommonControl.ExLabel()
        Me.dsp_VendorName = New CommonControl.ExLabel()
        Me.ExLabel2 = New CommonControl.ExLabel()
        Me.btnCopy = New CommonControl.ExCustomButton()
        Me.txt_RefNo = New CommonControl.ExText()
        Me.txt_IndexNo = New CommonControl.ExText()
        Me.txt_VendorCode = New CommonControl.ExText()
        Me.ExLabel5 = New CommonControl.ExLabel()
        Me.btnImgListSearch = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSearch_Vendor = New CommonControl.ExSearchButton()
        Me.txt_NohinsakiCode = New CommonControl.ExText()
        Me.ExLabel6 = New CommonControl.ExLabel()
        Me.dsp_NohinsakiName = New CommonControl.ExLabel()
        Me.btnSearch_Nohinsaki = New CommonControl.ExSearchButton()
        Me.txt_TokuisakiCode = New CommonControl.ExText()
        Me.ExLabel1 = New CommonControl.ExLabel()
        Me.dsp_TokuisakiName = New CommonControl.ExLabel()
        Me.btnSearch_Tokuisaki = New CommonControl.ExSearchButton()
        Me.txt_Datakbn = New CommonControl.ExText()
        Me.ExLabel7 = New CommonControl.ExLabel()
        Me.ExLabel8 = New CommonControl.ExLabel()
        Me.num_KeisanSuryo = New CommonControl.ExNumber(Me.components)
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.ExLabel9 = New CommonControl.ExLabel()
        Me.dsp_TorihikiKbn = New CommonControl.ExLabel()
        Me.ExLabel11 = New CommonControl.ExLabel()
        Me.dsp_KanriNo = New CommonControl.ExLabel()
        Me.ExLabel10 = New CommonControl.ExLabel()
        Me.ExLabel12 = New CommonControl.ExLabel()
        Me.dsp_FukusyaKbn = New CommonControl.ExLabel()
        Me.dsp_HachusyoKanriNo = New CommonControl.ExLabel()
        Me.dsp_EdaNo = New CommonControl.ExLabel()
        Me.ExLabel14 = New CommonControl.ExLabel()
        Me.dte_NokiYmd = New CommonControl.ExDate(Me.components)
        Me.ExLabel15 = New CommonControl.ExLabel()
        Me.pnl_AsortKbn = New CommonControl.ExPanel()
        Me.rdb2 = New CommonControl.ExRadioButton()
        Me.rdb0 = New CommonControl.ExRadioButton()
        Me.midashiAsort = New CommonControl.ExLabel()
        Me.midashiSize = New CommonControl.ExLabel()
        Me.midashiSizeStart = New CommonControl.ExLabel()
        Me.txt_Size1 = New CommonControl.ExText()
        Me.txt_Size2 = New CommonControl.ExText()
        Me.txt_Size3 = New CommonControl.ExText()
        Me.txt_Size4 = New CommonControl.ExText()
        Me.txt_Size6 = New CommonControl.ExText()
        Me.txt_Size5 = New CommonControl.ExText()
        Me.btn_SearchSize1 = New CommonControl.ExSearchButton()
        Me.btn_SearchSize2 = New CommonControl.ExSearchButton()
        Me.btn_SearchSize3 = New CommonControl.ExSearchButton()
        Me.btn_SearchSize4 = New CommonControl.ExSearchButton()
        Me.btn_SearchSize5 = New CommonControl.ExSearchButton()
        Me.btn_SearchSize6 = New CommonControl.ExSearchButton()
        Me.txt_Size5A = New CommonControl.ExText()
        Me.txt_Size2A = New CommonControl.ExText()
        Me.txt_Size6A = New CommonControl.ExText()
        Me.txt_Size4A = New CommonControl.ExText()
        Me.txt_Size3A = New CommonControl.ExText()
        Me.txt_Size1A = New CommonControl.ExText()
        Me.midashiSizeEnd = New CommonControl.ExLabel()
        Me.txt_Size5Name = New CommonControl.ExText()
        Me.txt_Size2Name = New CommonControl.ExText()
        Me.txt_Size6Name = New CommonControl.ExText()
        Me.txt_Size4Name = New CommonControl.ExText()
        Me.txt_Size3Name = New CommonControl.ExText()
        Me.txt_Size1Name = New CommonControl.ExText()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txt_RefNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_IndexNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_VendorCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_NohinsakiCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_TokuisakiCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Datakbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_KeisanSuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dte_NokiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_AsortKbn.SuspendLayout()
        CType(Me.txt_Size1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size5A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size6A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size4A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size5Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size2Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size6Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size4Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size3Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Size1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Size = New System.Drawing.Size(1075, 43)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(139, 29)
        Me.lblMenuBarTitle1.Text = "データ編集"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(0, 29)
        Me.lblMenuBarTitle2.Text = ""
        '
        'btnImgList
        '
        Me.btnImgList.ImageStream = CType(resources.GetObject("btnImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgList.Images.SetKeyName(0, "さがすON.png")
        Me.btnImgList.Images.SetKeyName(1, "さがす.png")
        '
        'btnAdd
        '
        Me.btnAdd.AutoColor = True
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.DefaultColor = System.Drawing.Color.Empty
        Me.btnAdd.FlatAppearance.BorderSize = 0
        Me.btnAdd.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.FocusColor = System.Drawing.Color.Empty
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.ImageKey = "保存.png"
        Me.btnAdd.ImageList = Me.btnImgList80
        Me.btnAdd.ImageOffKey = "保存.png"
        Me.btnAdd.ImageOnKey = "保存ON.png"
        Me.btnAdd.IsKey = False
        Me.btnAdd.IsKeyEnabled = False
        Me.btnAdd.Location = New System.Drawing.Point(460, 652)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 80)
        Me.btnAdd.TabIndex = 188
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "登録(F3)"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnImgList80
        '
        Me.btnImgList80.ImageStream = CType(resources.GetObject("btnImgList80.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgList80.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgList80.Images.SetKeyName(0, "戻る.png")
        Me.btnImgList80.Images.SetKeyName(1, "戻るON.png")
        Me.btnImgList80.Images.SetKeyName(2, "保存ON.png")
        Me.btnImgList80.Images.SetKeyName(3, "保存.png")
        Me.btnImgList80.Images.SetKeyName(4, "選択ON.png")
        Me.btnImgList80.Images.SetKeyName(5, "選択.png")
        Me.btnImgList80.Images.SetKeyName(6, "検索ON.png")
        Me.btnImgList80.Images.SetKeyName(7, "検索.png")
        Me.btnImgList80.Images.SetKeyName(8, "プレビューON.png")
        Me.btnImgList80.Images.SetKeyName(9, "プレビュー.png")
        Me.btnImgList80.Images.SetKeyName(10, "保存ON.png")
        Me.btnImgList80.Images.SetKeyName(11, "保存.png")
        Me.btnImgList80.Images.SetKeyName(12, "削除.png")
        Me.btnImgList80.Images.SetKeyName(13, "削除ON.png")
        Me.btnImgList80.Images.SetKeyName(14, "取消ON.png")
        Me.btnImgList80.Images.SetKeyName(15, "取消.png")
        '
        'btnClose
        '
        Me.btnClose.AutoColor = True
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DefaultColor = System.Drawing.Color.Empty
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.FocusColor = System.Drawing.Color.Empty
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.ImageKey = "戻る.png"
        Me.btnClose.ImageList = Me.btnImgList80
        Me.btnClose.ImageOffKey = "戻る.png"
        Me.btnClose.ImageOnKey = "戻るON.png"
        Me.btnClose.IsKey = False
        Me.btnClose.IsKeyEnabled = False
        Me.btnClose.Location = New System.Drawing.Point(926, 652)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 80)
        Me.btnClose.TabIndex = 188
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "戻る(F9)"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ExLabel3
        '
        Me.ExLabel3.AutoColor = True
        Me.ExLabel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel3.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel3.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExLabel3.IsKey = False
        Me.ExLabel3.IsKeyEnabled = False
        Me.ExLabel3.Location = New System.Drawing.Point(818, 122)
        Me.ExLabel3.Name = "ExLabel3"
        Me.ExLabel3.Size = New System.Drawing.Size(119, 25)
        Me.ExLabel3.TabIndex = 174
        Me.ExLabel3.Text = "Ref-No"
        Me.ExLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel4
        '
        Me.ExLabel4.AutoColor = True
        Me.ExLabel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel4.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel4.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel4.ForeColor = System.Drawing.Color.Red
        Me.ExLabel4.IsKey = False
        Me.ExLabel4.IsKeyEnabled = False
        Me.ExLabel4.Location = New System.Drawing.Point(461, 123)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel4.TabIndex = 175
        Me.ExLabel4.Text = "Index-No"
        Me.ExLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_VendorName
        '
        Me.dsp_VendorName.AutoColor = False
        Me.dsp_VendorName.BackColor = System.Drawing.Color.Gray
        Me.dsp_VendorName.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_VendorName.FocusColor = System.Drawing.Color.Empty
        Me.dsp_VendorName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_VendorName.ForeColor = System.Drawing.Color.White
        Me.dsp_VendorName.IsKey = False
        Me.dsp_VendorName.IsKeyEnabled = False
        Me.dsp_VendorName.Location = New System.Drawing.Point(718, 161)
        Me.dsp_VendorName.Name = "dsp_VendorName"
        Me.dsp_VendorName.Size = New System.Drawing.Size(338, 25)
        Me.dsp_VendorName.TabIndex = 190
        Me.dsp_VendorName.Text = "XXXXXXXX"
        Me.dsp_VendorName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel2
        '
        Me.ExLabel2.AutoColor = True
        Me.ExLabel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel2.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel2.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel2.ForeColor = System.Drawing.Color.Red
        Me.ExLabel2.IsKey = False
        Me.ExLabel2.IsKeyEnabled = False
        Me.ExLabel2.Location = New System.Drawing.Point(461, 267)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel2.TabIndex = 175
        Me.ExLabel2.Text = "データ区分"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCopy
        '
        Me.btnCopy.AutoColor = True
        Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopy.DefaultColor = System.Drawing.Color.Empty
        Me.btnCopy.FlatAppearance.BorderSize = 0
        Me.btnCopy.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy.FocusColor = System.Drawing.Color.Empty
        Me.btnCopy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy.ForeColor = System.Drawing.Color.White
        Me.btnCopy.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopy.ImageKey = "選択.png"
        Me.btnCopy.ImageList = Me.btnImgList80
        Me.btnCopy.ImageOffKey = "選択.png"
        Me.btnCopy.ImageOnKey = "選択ON.png"
        Me.btnCopy.IsKey = False
        Me.btnCopy.IsKeyEnabled = False
        Me.btnCopy.Location = New System.Drawing.Point(674, 652)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(109, 80)
        Me.btnCopy.TabIndex = 192
        Me.btnCopy.TabStop = False
        Me.btnCopy.Text = "複写(F12)"
        Me.btnCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'txt_RefNo
        '
        Me.txt_RefNo.AutoColor = True
        Me.txt_RefNo.DefaultColor = System.Drawing.Color.Empty
        Me.txt_RefNo.DropDown.AllowDrop = False
        Me.txt_RefNo.FocusColor = System.Drawing.Color.Empty
        Me.txt_RefNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_RefNo.HighlightText = True
        Me.txt_RefNo.IsKey = False
        Me.txt_RefNo.IsKeyEnabled = False
        Me.txt_RefNo.IsZeroSupplement = False
        Me.txt_RefNo.Location = New System.Drawing.Point(939, 123)
        Me.txt_RefNo.Name = "txt_RefNo"
        Me.txt_RefNo.Size = New System.Drawing.Size(117, 25)
        Me.txt_RefNo.TabIndex = 1
        Me.txt_RefNo.Text = "1234567890"
        '
        'txt_IndexNo
        '
        Me.txt_IndexNo.AutoColor = True
        Me.txt_IndexNo.DefaultColor = System.Drawing.Color.Empty
        Me.txt_IndexNo.DropDown.AllowDrop = False
        Me.txt_IndexNo.FocusColor = System.Drawing.Color.Empty
        Me.txt_IndexNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_IndexNo.HighlightText = True
        Me.txt_IndexNo.IsKey = False
        Me.txt_IndexNo.IsKeyEnabled = False
        Me.txt_IndexNo.IsZeroSupplement = False
        Me.txt_IndexNo.Location = New System.Drawing.Point(620, 123)
        Me.txt_IndexNo.Name = "txt_IndexNo"
        Me.txt_IndexNo.Size = New System.Drawing.Size(147, 25)
        Me.txt_IndexNo.TabIndex = 0
        Me.txt_IndexNo.Text = "123456789012345"
        '
        'txt_VendorCode
        '
        Me.txt_VendorCode.AutoColor = True
        Me.txt_VendorCode.DefaultColor = System.Drawing.Color.Empty
        Me.txt_VendorCode.DropDown.AllowDrop = False
        Me.txt_VendorCode.FocusColor = System.Drawing.Color.Empty
        Me.txt_VendorCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_VendorCode.HighlightText = True
        Me.txt_VendorCode.IsKey = False
        Me.txt_VendorCode.IsKeyEnabled = False
        Me.txt_VendorCode.IsZeroSupplement = False
        Me.txt_VendorCode.Location = New System.Drawing.Point(620, 161)
        Me.txt_VendorCode.Name = "txt_VendorCode"
        Me.txt_VendorCode.Size = New System.Drawing.Size(70, 25)
        Me.txt_VendorCode.TabIndex = 2
        Me.txt_VendorCode.Text = "99999"
        '
        'ExLabel5
        '
        Me.ExLabel5.AutoColor = True
        Me.ExLabel5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel5.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel5.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel5.ForeColor = System.Drawing.Color.Black
        Me.ExLabel5.IsKey = False
        Me.ExLabel5.IsKeyEnabled = False
        Me.ExLabel5.Location = New System.Drawing.Point(461, 161)
        Me.ExLabel5.Name = "ExLabel5"
        Me.ExLabel5.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel5.TabIndex = 196
        Me.ExLabel5.Text = "自社ベンダーコード"
        Me.ExLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnImgListSearch
        '
        Me.btnImgListSearch.ImageStream = CType(resources.GetObject("btnImgListSearch.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgListSearch.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgListSearch.Images.SetKeyName(0, "さがすON.png")
        Me.btnImgListSearch.Images.SetKeyName(1, "さがす.png")
        '
        'btnSearch_Vendor
        '
        Me.btnSearch_Vendor.AutoColor = True
        Me.btnSearch_Vendor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Vendor.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Vendor.FlatAppearance.BorderSize = 0
        Me.btnSearch_Vendor.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Vendor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Vendor.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Vendor.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Vendor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_Vendor.ImageKey = "さがす.png"
        Me.btnSearch_Vendor.ImageList = Me.btnImgListSearch
        Me.btnSearch_Vendor.ImageOffKey = "さがす.png"
        Me.btnSearch_Vendor.ImageOnKey = "さがすON.png"
        Me.btnSearch_Vendor.IsKey = False
        Me.btnSearch_Vendor.IsKeyEnabled = False
        Me.btnSearch_Vendor.Location = New System.Drawing.Point(686, 157)
        Me.btnSearch_Vendor.Name = "btnSearch_Vendor"
        Me.btnSearch_Vendor.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_Vendor.TabIndex = 197
        Me.btnSearch_Vendor.TabStop = False
        Me.btnSearch_Vendor.UseVisualStyleBackColor = False
        '
        'txt_NohinsakiCode
        '
        Me.txt_NohinsakiCode.AutoColor = True
        Me.txt_NohinsakiCode.DefaultColor = System.Drawing.Color.Empty
        Me.txt_NohinsakiCode.DropDown.AllowDrop = False
        Me.txt_NohinsakiCode.FocusColor = System.Drawing.Color.Empty
        Me.txt_NohinsakiCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_NohinsakiCode.HighlightText = True
        Me.txt_NohinsakiCode.IsKey = False
        Me.txt_NohinsakiCode.IsKeyEnabled = False
        Me.txt_NohinsakiCode.IsZeroSupplement = False
        Me.txt_NohinsakiCode.Location = New System.Drawing.Point(620, 198)
        Me.txt_NohinsakiCode.Name = "txt_NohinsakiCode"
        Me.txt_NohinsakiCode.Size = New System.Drawing.Size(70, 25)
        Me.txt_NohinsakiCode.TabIndex = 3
        Me.txt_NohinsakiCode.Text = "99999"
        '
        'ExLabel6
        '
        Me.ExLabel6.AutoColor = True
        Me.ExLabel6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel6.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel6.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel6.ForeColor = System.Drawing.Color.Red
        Me.ExLabel6.IsKey = False
        Me.ExLabel6.IsKeyEnabled = False
        Me.ExLabel6.Location = New System.Drawing.Point(461, 198)
        Me.ExLabel6.Name = "ExLabel6"
        Me.ExLabel6.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel6.TabIndex = 200
        Me.ExLabel6.Text = "納入先コード"
        Me.ExLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_NohinsakiName
        '
        Me.dsp_NohinsakiName.AutoColor = False
        Me.dsp_NohinsakiName.BackColor = System.Drawing.Color.Gray
        Me.dsp_NohinsakiName.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_NohinsakiName.FocusColor = System.Drawing.Color.Empty
        Me.dsp_NohinsakiName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_NohinsakiName.ForeColor = System.Drawing.Color.White
        Me.dsp_NohinsakiName.IsKey = False
        Me.dsp_NohinsakiName.IsKeyEnabled = False
        Me.dsp_NohinsakiName.Location = New System.Drawing.Point(718, 198)
        Me.dsp_NohinsakiName.Name = "dsp_NohinsakiName"
        Me.dsp_NohinsakiName.Size = New System.Drawing.Size(338, 25)
        Me.dsp_NohinsakiName.TabIndex = 198
        Me.dsp_NohinsakiName.Text = "XXXXXXXX"
        Me.dsp_NohinsakiName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSearch_Nohinsaki
        '
        Me.btnSearch_Nohinsaki.AutoColor = True
        Me.btnSearch_Nohinsaki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Nohinsaki.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Nohinsaki.FlatAppearance.BorderSize = 0
        Me.btnSearch_Nohinsaki.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Nohinsaki.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Nohinsaki.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Nohinsaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Nohinsaki.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_Nohinsaki.ImageKey = "さがす.png"
        Me.btnSearch_Nohinsaki.ImageList = Me.btnImgListSearch
        Me.btnSearch_Nohinsaki.ImageOffKey = "さがす.png"
        Me.btnSearch_Nohinsaki.ImageOnKey = "さがすON.png"
        Me.btnSearch_Nohinsaki.IsKey = False
        Me.btnSearch_Nohinsaki.IsKeyEnabled = False
        Me.btnSearch_Nohinsaki.Location = New System.Drawing.Point(686, 194)
        Me.btnSearch_Nohinsaki.Name = "btnSearch_Nohinsaki"
        Me.btnSearch_Nohinsaki.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_Nohinsaki.TabIndex = 201
        Me.btnSearch_Nohinsaki.TabStop = False
        Me.btnSearch_Nohinsaki.UseVisualStyleBackColor = False
        '
        'txt_TokuisakiCode
        '
        Me.txt_TokuisakiCode.AutoColor = True
        Me.txt_TokuisakiCode.DefaultColor = System.Drawing.Color.Empty
        Me.txt_TokuisakiCode.DropDown.AllowDrop = False
        Me.txt_TokuisakiCode.FocusColor = System.Drawing.Color.Empty
        Me.txt_TokuisakiCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TokuisakiCode.HighlightText = True
        Me.txt_TokuisakiCode.IsKey = False
        Me.txt_TokuisakiCode.IsKeyEnabled = False
        Me.txt_TokuisakiCode.IsZeroSupplement = False
        Me.txt_TokuisakiCode.Location = New System.Drawing.Point(620, 232)
        Me.txt_TokuisakiCode.Name = "txt_TokuisakiCode"
        Me.txt_TokuisakiCode.Size = New System.Drawing.Size(70, 25)
        Me.txt_TokuisakiCode.TabIndex = 4
        Me.txt_TokuisakiCode.Text = "99999"
        '
        'ExLabel1
        '
        Me.ExLabel1.AutoColor = True
        Me.ExLabel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel1.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel1.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel1.ForeColor = System.Drawing.Color.Red
        Me.ExLabel1.IsKey = False
        Me.ExLabel1.IsKeyEnabled = False
        Me.ExLabel1.Location = New System.Drawing.Point(461, 232)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel1.TabIndex = 204
        Me.ExLabel1.Text = "得意先コード"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_TokuisakiName
        '
        Me.dsp_TokuisakiName.AutoColor = False
        Me.dsp_TokuisakiName.BackColor = System.Drawing.Color.Gray
        Me.dsp_TokuisakiName.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_TokuisakiName.FocusColor = System.Drawing.Color.Empty
        Me.dsp_TokuisakiName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_TokuisakiName.ForeColor = System.Drawing.Color.White
        Me.dsp_TokuisakiName.IsKey = False
        Me.dsp_TokuisakiName.IsKeyEnabled = False
        Me.dsp_TokuisakiName.Location = New System.Drawing.Point(718, 232)
        Me.dsp_TokuisakiName.Name = "dsp_TokuisakiName"
        Me.dsp_TokuisakiName.Size = New System.Drawing.Size(338, 25)
        Me.dsp_TokuisakiName.TabIndex = 202
        Me.dsp_TokuisakiName.Text = "XXXXXXXX"
        Me.dsp_TokuisakiName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSearch_Tokuisaki
        '
        Me.btnSearch_Tokuisaki.AutoColor = True
        Me.btnSearch_Tokuisaki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Tokuisaki.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Tokuisaki.FlatAppearance.BorderSize = 0
        Me.btnSearch_Tokuisaki.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Tokuisaki.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Tokuisaki.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Tokuisaki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Tokuisaki.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_Tokuisaki.ImageKey = "さがす.png"
        Me.btnSearch_Tokuisaki.ImageList = Me.btnImgListSearch
        Me.btnSearch_Tokuisaki.ImageOffKey = "さがす.png"
        Me.btnSearch_Tokuisaki.ImageOnKey = "さがすON.png"
        Me.btnSearch_Tokuisaki.IsKey = False
        Me.btnSearch_Tokuisaki.IsKeyEnabled = False
        Me.btnSearch_Tokuisaki.Location = New System.Drawing.Point(686, 228)
        Me.btnSearch_Tokuisaki.Name = "btnSearch_Tokuisaki"
        Me.btnSearch_Tokuisaki.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_Tokuisaki.TabIndex = 205
        Me.btnSearch_Tokuisaki.TabStop = False
        Me.btnSearch_Tokuisaki.UseVisualStyleBackColor = False
        '
        'txt_Datakbn
        '
        Me.txt_Datakbn.AutoColor = True
        Me.txt_Datakbn.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Datakbn.DropDown.AllowDrop = False
        Me.txt_Datakbn.FocusColor = System.Drawing.Color.Empty
        Me.txt_Datakbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Datakbn.HighlightText = True
        Me.txt_Datakbn.IsKey = False
        Me.txt_Datakbn.IsKeyEnabled = False
        Me.txt_Datakbn.IsZeroSupplement = False
        Me.txt_Datakbn.Location = New System.Drawing.Point(621, 267)
        Me.txt_Datakbn.Name = "txt_Datakbn"
        Me.txt_Datakbn.Size = New System.Drawing.Size(33, 25)
        Me.txt_Datakbn.TabIndex = 5
        Me.txt_Datakbn.Text = "99999"
        '
        'ExLabel7
        '
        Me.ExLabel7.AutoColor = False
        Me.ExLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.ExLabel7.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel7.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel7.ForeColor = System.Drawing.Color.Black
        Me.ExLabel7.IsKey = False
        Me.ExLabel7.IsKeyEnabled = False
        Me.ExLabel7.Location = New System.Drawing.Point(658, 266)
        Me.ExLabel7.Name = "ExLabel7"
        Me.ExLabel7.Size = New System.Drawing.Size(398, 25)
        Me.ExLabel7.TabIndex = 207
        Me.ExLabel7.Text = "(0=アソート  1=下げ値札  2=シール値札）"
        Me.ExLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel8
        '
        Me.ExLabel8.AutoColor = True
        Me.ExLabel8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel8.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel8.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel8.ForeColor = System.Drawing.Color.Red
        Me.ExLabel8.IsKey = False
        Me.ExLabel8.IsKeyEnabled = False
        Me.ExLabel8.Location = New System.Drawing.Point(460, 527)
        Me.ExLabel8.Name = "ExLabel8"
        Me.ExLabel8.Size = New System.Drawing.Size(159, 25)
        Me.ExLabel8.TabIndex = 208
        Me.ExLabel8.Text = "計算数量"
        Me.ExLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_KeisanSuryo
        '
        Me.num_KeisanSuryo.AutoColor = True
        Me.num_KeisanSuryo.DefaultColor = System.Drawing.Color.Empty
        Me.num_KeisanSuryo.DropDown.AllowDrop = False
        Me.num_KeisanSuryo.Fields.IntegerPart.MinDigits = 1
        Me.num_KeisanSuryo.FocusColor = System.Drawing.Color.Empty
        Me.num_KeisanSuryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_KeisanSuryo.HighlightText = True
        Me.num_KeisanSuryo.IsKey = False
        Me.num_KeisanSuryo.IsKeyEnabled = False
        Me.num_KeisanSuryo.Location = New System.Drawing.Point(619, 527)
        Me.num_KeisanSuryo.Name = "num_KeisanSuryo"
        Me.num_KeisanSuryo.PopUpCalculator.AllowPopUp = False
        Me.num_KeisanSuryo.Size = New System.Drawing.Size(117, 25)
        Me.num_KeisanSuryo.TabIndex = 25
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, "
        Me.spdList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.spdList.AutoColor = False
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = False
        Me.spdList.Location = New System.Drawing.Point(9, 48)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(428, 687)
        Me.spdList.TabIndex = 209
        Me.spdList.TabStop = False
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 1
        Me.spdSheet.RowCount = 89
        Me.spdSheet.AllowNoteEdit = True
        Me.spdSheet.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 0).CellType = TextCellType12
        Me.spdSheet.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Cells.Get(0, 0).Locked = True
        Me.spdSheet.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 0).CellType = TextCellType13
        Me.spdSheet.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Cells.Get(1, 0).Locked = True
        Me.spdSheet.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 0).CellType = TextCellType14
        Me.spdSheet.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(2, 0).Locked = True
        Me.spdSheet.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 0).CellType = TextCellType15
        Me.spdSheet.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Cells.Get(3, 0).Locked = True
        Me.spdSheet.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 0).CellType = TextCellType16
        Me.spdSheet.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Cells.Get(4, 0).Locked = True
        Me.spdSheet.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 0).CellType = TextCellType17
        Me.spdSheet.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(5, 0).Locked = True
        Me.spdSheet.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 0).CellType = TextCellType18
        Me.spdSheet.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Cells.Get(6, 0).Locked = True
        Me.spdSheet.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(7, 0).CellType = TextCellType19
        Me.spdSheet.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(7, 0).Locked = True
        Me.spdSheet.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(8, 0).CellType = TextCellType20
        Me.spdSheet.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(8, 0).Locked = True
        Me.spdSheet.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(9, 0).CellType = TextCellType1
        Me.spdSheet.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(9, 0).Locked = True
        Me.spdSheet.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(10, 0).CellType = TextCellType2
        Me.spdSheet.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(10, 0).Locked = True
        Me.spdSheet.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(11, 0).CellType = TextCellType3
        Me.spdSheet.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(11, 0).Locked = True
        Me.spdSheet.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(12, 0).CellType = TextCellType4
        Me.spdSheet.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(12, 0).Locked = True
        Me.spdSheet.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(13, 0).CellType = TextCellType5
        Me.spdSheet.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(13, 0).Locked = True
        Me.spdSheet.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(14, 0).CellType = TextCellType6
        Me.spdSheet.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(14, 0).Locked = True
        Me.spdSheet.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(15, 0).CellType = TextCellType7
        Me.spdSheet.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Cells.Get(15, 0).Locked = True
        InitializeSheet()
        InitializeHeaderAndSizes()
        InitializeSizesAndForm()
    End Sub

End Class
