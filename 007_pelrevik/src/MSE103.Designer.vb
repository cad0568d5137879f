Partial Class MSE103
    Inherits CommonForm.InputForm

    'メモ: 以下のプロシージャは Windows Form デザイナーで必要です。
    'Windows Form デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE103))
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim Picture2 As FarPoint.Win.Picture = New FarPoint.Win.Picture(DirectCast(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim Picture3 As FarPoint.Win.Picture = New FarPoint.Win.Picture(DirectCast(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim Picture4 As FarPoint.Win.Picture = New FarPoint.Win.Picture(DirectCast(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim Picture5 As FarPoint.Win.Picture = New FarPoint.Win.Picture(DirectCast(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim Picture6 As FarPoint.Win.Picture = New FarPoint.Win.Picture(DirectCast(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim Picture7 As FarPoint.Win.Picture = New FarPoint.Win.Picture(DirectCast(Nothing, System.Drawing.Image), FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Center)
        Me.ExLabel1 = New CommonControl.ExLabel
        Me.ExLabel18 = New CommonControl.ExLabel
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.txt_KanriNo = New CommonControl.ExText
        Me.btnSearch_KanriNo = New CommonControl.ExSearchButton
        Me.ImageList48 = New System.Windows.Forms.ImageList(Me.components)
        Me.dsp_Total = New CommonControl.ExLabel
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txt_Biko6 = New CommonControl.ExText
        Me.txt_Biko5 = New CommonControl.ExText
        Me.txt_Biko4 = New CommonControl.ExText
        Me.txt_Biko3 = New CommonControl.ExText
        Me.txt_Biko2 = New CommonControl.ExText
        Me.txt_Biko1 = New CommonControl.ExText
        Me.ExLabel2 = New CommonControl.ExLabel
        Me.dte_HacchuYmd = New CommonControl.ExDate(Me.components)
        Me.ExLabel21 = New CommonControl.ExLabel
        Me.dsp_TantoName = New CommonControl.ExLabel
        Me.txt_TantoCode = New CommonControl.ExText
        Me.ExLabel3 = New CommonControl.ExLabel
        Me.txt_AiteTanto = New CommonControl.ExText
        Me.ExLabel4 = New CommonControl.ExLabel
        Me.txt_AiteKaisya = New CommonControl.ExText
        Me.ExLabel17 = New CommonControl.ExLabel
        Me.btnSearch_AiteKaisya = New CommonControl.ExSearchButton
        Me.btnSearch_AiteTanto = New CommonControl.ExSearchButton
        Me.btnSearch_Tanto = New CommonControl.ExSearchButton
        Me.dsp_AiteKaisya = New CommonControl.ExLabel
        Me.dsp_AiteTanto = New CommonControl.ExLabel
        Me.txt_Comment = New CommonControl.ExText
        Me.ExLabel5 = New CommonControl.ExLabel
        Me.ExLabel7 = New CommonControl.ExLabel
        Me.ExLabel6 = New CommonControl.ExLabel
        Me.ExLabel8 = New CommonControl.ExLabel
        Me.dsp_AsotoSize12FileInfo = New CommonControl.ExLabel
        Me.dsp_NefudaFileInfo = New CommonControl.ExLabel
        Me.dsp_AsotoFileInfo = New CommonControl.ExLabel
        Me.txt_CsvDir = New CommonControl.ExText
        Me.ExLabel16 = New CommonControl.ExLabel
        Me.btnSearch_Folder = New CommonControl.ExSearchButton
        Me.spdList = New CommonControl.ExSpread
        Me.spdSheet = New FarPoint.Win.Spread.SheetView
        Me.ExLabel9 = New CommonControl.ExLabel
        Me.ExLabel10 = New CommonControl.ExLabel
        Me.ExLabel11 = New CommonControl.ExLabel
        Me.repCtrl = New AdvanceSoftware.VBReport7.Xlsx.XlsxReport(Me.components)
        Me.cbx_HachusyoList = New CommonControl.ExCheckBox
        Me.cbx_PackingList = New CommonControl.ExCheckBox
        Me.cbx_CsvFile = New CommonControl.ExCheckBox
        Me.ExGroupBox1 = New CommonControl.ExGroupBox
        Me.cbx_HonsyaUriYmd = New CommonControl.ExCheckBox
        Me.ExLabel12 = New CommonControl.ExLabel
        Me.txt_IndexNo = New CommonControl.ExText
        Me.txt_RefNo = New CommonControl.ExText
        Me.ExLabel13 = New CommonControl.ExLabel
        Me.ExLabel14 = New CommonControl.ExLabel
        Me.txt_Invoice = New CommonControl.ExText
        Me.btnSearch_Index = New CommonControl.ExSearchButton
        Me.ExLabel15 = New CommonControl.ExLabel
        Me.dsp_CsvKigo = New CommonControl.ExLabel
        Me.dspYoteiKanriNo = New CommonControl.ExLabel
        Me.lblSize12 = New CommonControl.ExLabel
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txt_KanriNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Biko6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Biko5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Biko4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Biko3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Biko2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Biko1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dte_HacchuYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_TantoCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_AiteTanto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_AiteKaisya, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Comment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_CsvDir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExGroupBox1.SuspendLayout()
        CType(Me.txt_IndexNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_RefNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Invoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(19, 91)
        Me.btnNew.Size = New System.Drawing.Size(104, 30)
        Me.btnNew.TabIndex = 655
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(136, 91)
        Me.btnEdit.Size = New System.Drawing.Size(104, 30)
        Me.btnEdit.TabIndex = 656
        Me.btnEdit.Text = "編集・削除"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Size = New System.Drawing.Size(1172, 82)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(100, 29)
        Me.lblMenuBarTitle1.Text = _H_REPORTSHEET
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Text = "作成"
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
        Me.ExLabel1.Location = New System.Drawing.Point(288, 95)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(122, _H_MAXDETAIL)
        Me.ExLabel1.TabIndex = 132
        Me.ExLabel1.Text = "発注管理番号"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel18
        '
        Me.ExLabel18.AutoColor = True
        Me.ExLabel18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExLabel18.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel18.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExLabel18.IsKey = False
        Me.ExLabel18.IsKeyEnabled = False
        Me.ExLabel18.Location = New System.Drawing.Point(16, 536)
        Me.ExLabel18.Name = "ExLabel18"
        Me.ExLabel18.Size = New System.Drawing.Size(519, _H_MAXDETAIL)
        Me.ExLabel18.TabIndex = 190
        Me.ExLabel18.Text = "合　計"
        Me.ExLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "さがすON.png")
        Me.ImageList.Images.SetKeyName(1, "さがす.png")
        '
        'txt_KanriNo
        '
        Me.txt_KanriNo.AutoColor = True
        Me.txt_KanriNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txt_KanriNo.DefaultColor = System.Drawing.Color.Empty
        Me.txt_KanriNo.DropDown.AllowDrop = False
        Me.txt_KanriNo.FocusColor = System.Drawing.Color.Empty
        Me.txt_KanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_KanriNo.HighlightText = True
        Me.txt_KanriNo.IsKey = True
        Me.txt_KanriNo.IsKeyEnabled = True
        Me.txt_KanriNo.IsZeroSupplement = False
        Me.txt_KanriNo.Location = New System.Drawing.Point(411, 94)
        Me.txt_KanriNo.Name = "txt_KanriNo"
        Me.txt_KanriNo.Size = New System.Drawing.Size(118, _H_MAXDETAIL)
        Me.txt_KanriNo.TabIndex = 0
        '
        'btnSearch_KanriNo
        '
        Me.btnSearch_KanriNo.AutoColor = True
        Me.btnSearch_KanriNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_KanriNo.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_KanriNo.FlatAppearance.BorderSize = 0
        Me.btnSearch_KanriNo.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_KanriNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_KanriNo.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_KanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_KanriNo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSearch_KanriNo.ImageKey = "さがす.png"
        Me.btnSearch_KanriNo.ImageList = Me.ImageList
        Me.btnSearch_KanriNo.ImageOffKey = "さがす.png"
        Me.btnSearch_KanriNo.ImageOnKey = "さがすON.png"
        Me.btnSearch_KanriNo.IsKey = True
        Me.btnSearch_KanriNo.IsKeyEnabled = True
        Me.btnSearch_KanriNo.Location = New System.Drawing.Point(530, 92)
        Me.btnSearch_KanriNo.Name = "btnSearch_KanriNo"
        Me.btnSearch_KanriNo.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch_KanriNo.TabIndex = 628
        Me.btnSearch_KanriNo.TabStop = False
        Me.btnSearch_KanriNo.UseVisualStyleBackColor = True
        '
        'ImageList48
        '
        Me.ImageList48.ImageStream = CType(resources.GetObject("ImageList48.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList48.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList48.Images.SetKeyName(0, "行挿入.png")
        Me.ImageList48.Images.SetKeyName(1, "行削除.png")
        Me.ImageList48.Images.SetKeyName(2, "表示(32)2.ico")
        Me.ImageList48.Images.SetKeyName(3, "編集.png")
        Me.ImageList48.Images.SetKeyName(4, "ごみ箱.png")
        '
        'dsp_Total
        '
        Me.dsp_Total.AutoColor = False
        Me.dsp_Total.BackColor = System.Drawing.Color.Gray
        Me.dsp_Total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dsp_Total.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_Total.FocusColor = System.Drawing.Color.Empty
        Me.dsp_Total.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_Total.ForeColor = System.Drawing.Color.White
        Me.dsp_Total.IsKey = False
        Me.dsp_Total.IsKeyEnabled = True
        Me.dsp_Total.Location = New System.Drawing.Point(533, 536)
        Me.dsp_Total.Name = "dsp_Total"
        Me.dsp_Total.Size = New System.Drawing.Size(97, _H_MAXDETAIL)
        Me.dsp_Total.TabIndex = 687
        Me.dsp_Total.Text = "-999,999"
        Me.dsp_Total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "汎用ボタン.png")
        Me.ImageList2.Images.SetKeyName(1, "汎用ボタンON.png")
        '
        'txt_Biko6
        '
        Me.txt_Biko6.AutoColor = True
        Me.txt_Biko6.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Biko6.DropDown.AllowDrop = False
        Me.txt_Biko6.FocusColor = System.Drawing.Color.Empty
        Me.txt_Biko6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Biko6.HighlightText = True
        Me.txt_Biko6.IsKey = False
        Me.txt_Biko6.IsKeyEnabled = True
        Me.txt_Biko6.IsZeroSupplement = False
        Me.txt_Biko6.Location = New System.Drawing.Point(136, 700)
        Me.txt_Biko6.Name = "txt_Biko6"
        Me.txt_Biko6.Size = New System.Drawing.Size(837, _H_MAXDETAIL)
        Me.txt_Biko6.TabIndex = 15
        Me.txt_Biko6.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'txt_Biko5
        '
        Me.txt_Biko5.AutoColor = True
        Me.txt_Biko5.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Biko5.DropDown.AllowDrop = False
        Me.txt_Biko5.FocusColor = System.Drawing.Color.Empty
        Me.txt_Biko5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Biko5.HighlightText = True
        Me.txt_Biko5.IsKey = False
        Me.txt_Biko5.IsKeyEnabled = True
        Me.txt_Biko5.IsZeroSupplement = False
        Me.txt_Biko5.Location = New System.Drawing.Point(136, 678)
        Me.txt_Biko5.Name = "txt_Biko5"
        Me.txt_Biko5.Size = New System.Drawing.Size(837, _H_MAXDETAIL)
        Me.txt_Biko5.TabIndex = 14
        Me.txt_Biko5.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'txt_Biko4
        '
        Me.txt_Biko4.AutoColor = True
        Me.txt_Biko4.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Biko4.DropDown.AllowDrop = False
        Me.txt_Biko4.FocusColor = System.Drawing.Color.Empty
        Me.txt_Biko4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Biko4.HighlightText = True
        Me.txt_Biko4.IsKey = False
        Me.txt_Biko4.IsKeyEnabled = True
        Me.txt_Biko4.IsZeroSupplement = False
        Me.txt_Biko4.Location = New System.Drawing.Point(136, 656)
        Me.txt_Biko4.Name = "txt_Biko4"
        Me.txt_Biko4.Size = New System.Drawing.Size(837, _H_MAXDETAIL)
        Me.txt_Biko4.TabIndex = 13
        Me.txt_Biko4.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'txt_Biko3
        '
        Me.txt_Biko3.AutoColor = True
        Me.txt_Biko3.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Biko3.DropDown.AllowDrop = False
        Me.txt_Biko3.FocusColor = System.Drawing.Color.Empty
        Me.txt_Biko3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Biko3.HighlightText = True
        Me.txt_Biko3.IsKey = False
        Me.txt_Biko3.IsKeyEnabled = True
        Me.txt_Biko3.IsZeroSupplement = False
        Me.txt_Biko3.Location = New System.Drawing.Point(136, 634)
        Me.txt_Biko3.Name = "txt_Biko3"
        Me.txt_Biko3.Size = New System.Drawing.Size(837, _H_MAXDETAIL)
        Me.txt_Biko3.TabIndex = 12
        Me.txt_Biko3.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'txt_Biko2
        '
        Me.txt_Biko2.AutoColor = True
        Me.txt_Biko2.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Biko2.DropDown.AllowDrop = False
        Me.txt_Biko2.FocusColor = System.Drawing.Color.Empty
        Me.txt_Biko2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Biko2.HighlightText = True
        Me.txt_Biko2.IsKey = False
        Me.txt_Biko2.IsKeyEnabled = True
        Me.txt_Biko2.IsZeroSupplement = False
        Me.txt_Biko2.Location = New System.Drawing.Point(136, 612)
        Me.txt_Biko2.Name = "txt_Biko2"
        Me.txt_Biko2.Size = New System.Drawing.Size(837, _H_MAXDETAIL)
        Me.txt_Biko2.TabIndex = 11
        Me.txt_Biko2.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'txt_Biko1
        '
        Me.txt_Biko1.AutoColor = True
        Me.txt_Biko1.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Biko1.DropDown.AllowDrop = False
        Me.txt_Biko1.FocusColor = System.Drawing.Color.Empty
        Me.txt_Biko1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Biko1.HighlightText = True
        Me.txt_Biko1.IsKey = False
        Me.txt_Biko1.IsKeyEnabled = True
        Me.txt_Biko1.IsZeroSupplement = False
        Me.txt_Biko1.Location = New System.Drawing.Point(136, 590)
        Me.txt_Biko1.Name = "txt_Biko1"
        Me.txt_Biko1.Size = New System.Drawing.Size(837, _H_MAXDETAIL)
        Me.txt_Biko1.TabIndex = 10
        Me.txt_Biko1.Text = "1234567890123456789012345678901234567890123456789012345678901234567890123456789012" & _
            "345678901234567890"
        '
        'ExLabel2
        '
        Me.ExLabel2.AutoColor = True
        Me.ExLabel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel2.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel2.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel2.ForeColor = System.Drawing.Color.Black
        Me.ExLabel2.IsKey = False
        Me.ExLabel2.IsKeyEnabled = False
        Me.ExLabel2.Location = New System.Drawing.Point(10, 590)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(125, 133)
        Me.ExLabel2.TabIndex = 792
        Me.ExLabel2.Text = "脚注備考"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dte_HacchuYmd
        '
        Me.dte_HacchuYmd.AutoColor = True
        Me.dte_HacchuYmd.DefaultColor = System.Drawing.Color.Empty
        Me.dte_HacchuYmd.FocusColor = System.Drawing.Color.Empty
        Me.dte_HacchuYmd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_HacchuYmd.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.dte_HacchuYmd.IsKey = False
        Me.dte_HacchuYmd.IsKeyEnabled = True
        Me.dte_HacchuYmd.Location = New System.Drawing.Point(149, 235)
        Me.dte_HacchuYmd.Name = "dte_HacchuYmd"
        Me.dte_HacchuYmd.Size = New System.Drawing.Size(170, 24)
        Me.dte_HacchuYmd.Spin.AllowSpin = False
        Me.dte_HacchuYmd.TabIndex = 4
        Me.dte_HacchuYmd.Value = New Date(2009, 10, 15, 14, 47, 38, 0)
        '
        'ExLabel21
        '
        Me.ExLabel21.AutoColor = True
        Me.ExLabel21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel21.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel21.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel21.ForeColor = System.Drawing.Color.Red
        Me.ExLabel21.IsKey = False
        Me.ExLabel21.IsKeyEnabled = False
        Me.ExLabel21.Location = New System.Drawing.Point(19, 235)
        Me.ExLabel21.Name = "ExLabel21"
        Me.ExLabel21.Size = New System.Drawing.Size(129, 24)
        Me.ExLabel21.TabIndex = 790
        Me.ExLabel21.Text = "発注日"
        Me.ExLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dsp_TantoName
        '
        Me.dsp_TantoName.AutoColor = False
        Me.dsp_TantoName.BackColor = System.Drawing.Color.Gray
        Me.dsp_TantoName.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_TantoName.FocusColor = System.Drawing.Color.Empty
        Me.dsp_TantoName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_TantoName.ForeColor = System.Drawing.Color.White
        Me.dsp_TantoName.IsKey = False
        Me.dsp_TantoName.IsKeyEnabled = False
        Me.dsp_TantoName.Location = New System.Drawing.Point(252, 203)
        Me.dsp_TantoName.Name = "dsp_TantoName"
        Me.dsp_TantoName.Size = New System.Drawing.Size(137, _H_MAXDETAIL)
        Me.dsp_TantoName.TabIndex = 789
        Me.dsp_TantoName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_TantoCode
        '
        Me.txt_TantoCode.AutoColor = True
        Me.txt_TantoCode.DefaultColor = System.Drawing.Color.Empty
        Me.txt_TantoCode.DropDown.AllowDrop = False
        Me.txt_TantoCode.FocusColor = System.Drawing.Color.Empty
        Me.txt_TantoCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TantoCode.HighlightText = True
        Me.txt_TantoCode.IsKey = False
        Me.txt_TantoCode.IsKeyEnabled = True
        Me.txt_TantoCode.IsZeroSupplement = False
        Me.txt_TantoCode.Location = New System.Drawing.Point(149, 203)
        Me.txt_TantoCode.Name = "txt_TantoCode"
        Me.txt_TantoCode.Size = New System.Drawing.Size(73, _H_MAXDETAIL)
        Me.txt_TantoCode.TabIndex = 3
        Me.txt_TantoCode.Text = "99999"
        '
        'ExLabel3
        '
        Me.ExLabel3.AutoColor = True
        Me.ExLabel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel3.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel3.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel3.ForeColor = System.Drawing.Color.Red
        Me.ExLabel3.IsKey = False
        Me.ExLabel3.IsKeyEnabled = False
        Me.ExLabel3.Location = New System.Drawing.Point(_P_MAXDETAIL, 203)
        Me.ExLabel3.Name = "ExLabel3"
        Me.ExLabel3.Size = New System.Drawing.Size(127, _H_MAXDETAIL)
        Me.ExLabel3.TabIndex = 787
        Me.ExLabel3.Text = "担当者コード"
        Me.ExLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_AiteTanto
        '
        Me.txt_AiteTanto.AutoColor = True
        Me.txt_AiteTanto.DefaultColor = System.Drawing.Color.Empty
        Me.txt_AiteTanto.DropDown.AllowDrop = False
        Me.txt_AiteTanto.FocusColor = System.Drawing.Color.Empty
        Me.txt_AiteTanto.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_AiteTanto.HighlightText = True
        Me.txt_AiteTanto.IsKey = False
        Me.txt_AiteTanto.IsKeyEnabled = True
        Me.txt_AiteTanto.IsZeroSupplement = False
        Me.txt_AiteTanto.Location = New System.Drawing.Point(149, 172)
        Me.txt_AiteTanto.Name = "txt_AiteTanto"
        Me.txt_AiteTanto.Size = New System.Drawing.Size(73, _H_MAXDETAIL)
        Me.txt_AiteTanto.TabIndex = 2
        Me.txt_AiteTanto.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'ExLabel4
        '
        Me.ExLabel4.AutoColor = True
        Me.ExLabel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel4.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel4.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel4.ForeColor = System.Drawing.Color.Black
        Me.ExLabel4.IsKey = False
        Me.ExLabel4.IsKeyEnabled = False
        Me.ExLabel4.Location = New System.Drawing.Point(_P_MAXDETAIL, 172)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(127, _H_MAXDETAIL)
        Me.ExLabel4.TabIndex = 783
        Me.ExLabel4.Text = "相手先担当"
        Me.ExLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_AiteKaisya
        '
        Me.txt_AiteKaisya.AutoColor = True
        Me.txt_AiteKaisya.DefaultColor = System.Drawing.Color.Empty
        Me.txt_AiteKaisya.DropDown.AllowDrop = False
        Me.txt_AiteKaisya.FocusColor = System.Drawing.Color.Empty
        Me.txt_AiteKaisya.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_AiteKaisya.HighlightText = True
        Me.txt_AiteKaisya.IsKey = False
        Me.txt_AiteKaisya.IsKeyEnabled = True
        Me.txt_AiteKaisya.IsZeroSupplement = False
        Me.txt_AiteKaisya.Location = New System.Drawing.Point(149, 146)
        Me.txt_AiteKaisya.Name = "txt_AiteKaisya"
        Me.txt_AiteKaisya.Size = New System.Drawing.Size(73, _H_MAXDETAIL)
        Me.txt_AiteKaisya.TabIndex = 1
        Me.txt_AiteKaisya.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'ExLabel17
        '
        Me.ExLabel17.AutoColor = True
        Me.ExLabel17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel17.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel17.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel17.ForeColor = System.Drawing.Color.Black
        Me.ExLabel17.IsKey = False
        Me.ExLabel17.IsKeyEnabled = False
        Me.ExLabel17.Location = New System.Drawing.Point(_P_MAXDETAIL, 146)
        Me.ExLabel17.Name = "ExLabel17"
        Me.ExLabel17.Size = New System.Drawing.Size(127, _H_MAXDETAIL)
        Me.ExLabel17.TabIndex = 780
        Me.ExLabel17.Text = "相手先会社"
        Me.ExLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearch_AiteKaisya
        '
        Me.btnSearch_AiteKaisya.AutoColor = True
        Me.btnSearch_AiteKaisya.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_AiteKaisya.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_AiteKaisya.FlatAppearance.BorderSize = 0
        Me.btnSearch_AiteKaisya.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_AiteKaisya.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_AiteKaisya.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_AiteKaisya.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_AiteKaisya.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSearch_AiteKaisya.ImageKey = "さがす.png"
        Me.btnSearch_AiteKaisya.ImageList = Me.ImageList
        Me.btnSearch_AiteKaisya.ImageOffKey = "さがす.png"
        Me.btnSearch_AiteKaisya.ImageOnKey = "さがすON.png"
        Me.btnSearch_AiteKaisya.IsKey = False
        Me.btnSearch_AiteKaisya.IsKeyEnabled = True
        Me.btnSearch_AiteKaisya.Location = New System.Drawing.Point(223, 143)
        Me.btnSearch_AiteKaisya.Name = "btnSearch_AiteKaisya"
        Me.btnSearch_AiteKaisya.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch_AiteKaisya.TabIndex = 799
        Me.btnSearch_AiteKaisya.TabStop = False
        Me.btnSearch_AiteKaisya.UseVisualStyleBackColor = True
        '
        'btnSearch_AiteTanto
        '
        Me.btnSearch_AiteTanto.AutoColor = True
        Me.btnSearch_AiteTanto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_AiteTanto.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_AiteTanto.FlatAppearance.BorderSize = 0
        Me.btnSearch_AiteTanto.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_AiteTanto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_AiteTanto.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_AiteTanto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_AiteTanto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSearch_AiteTanto.ImageKey = "さがす.png"
        Me.btnSearch_AiteTanto.ImageList = Me.ImageList
        Me.btnSearch_AiteTanto.ImageOffKey = "さがす.png"
        Me.btnSearch_AiteTanto.ImageOnKey = "さがすON.png"
        Me.btnSearch_AiteTanto.IsKey = False
        Me.btnSearch_AiteTanto.IsKeyEnabled = True
        Me.btnSearch_AiteTanto.Location = New System.Drawing.Point(223, 170)
        Me.btnSearch_AiteTanto.Name = "btnSearch_AiteTanto"
        Me.btnSearch_AiteTanto.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch_AiteTanto.TabIndex = 800
        Me.btnSearch_AiteTanto.TabStop = False
        Me.btnSearch_AiteTanto.UseVisualStyleBackColor = True
        '
        'btnSearch_Tanto
        '
        Me.btnSearch_Tanto.AutoColor = True
        Me.btnSearch_Tanto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Tanto.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Tanto.FlatAppearance.BorderSize = 0
        Me.btnSearch_Tanto.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Tanto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Tanto.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Tanto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Tanto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSearch_Tanto.ImageKey = "さがす.png"
        Me.btnSearch_Tanto.ImageList = Me.ImageList
        Me.btnSearch_Tanto.ImageOffKey = "さがす.png"
        Me.btnSearch_Tanto.ImageOnKey = "さがすON.png"
        Me.btnSearch_Tanto.IsKey = False
        Me.btnSearch_Tanto.IsKeyEnabled = True
        Me.btnSearch_Tanto.Location = New System.Drawing.Point(223, 201)
        Me.btnSearch_Tanto.Name = "btnSearch_Tanto"
        Me.btnSearch_Tanto.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch_Tanto.TabIndex = 801
        Me.btnSearch_Tanto.TabStop = False
        Me.btnSearch_Tanto.UseVisualStyleBackColor = True
        '
        'dsp_AiteKaisya
        '
        Me.dsp_AiteKaisya.AutoColor = False
        Me.dsp_AiteKaisya.BackColor = System.Drawing.Color.Gray
        Me.dsp_AiteKaisya.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_AiteKaisya.FocusColor = System.Drawing.Color.Empty
        Me.dsp_AiteKaisya.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_AiteKaisya.ForeColor = System.Drawing.Color.White
        Me.dsp_AiteKaisya.IsKey = False
        Me.dsp_AiteKaisya.IsKeyEnabled = False
        Me.dsp_AiteKaisya.Location = New System.Drawing.Point(252, 145)
        Me.dsp_AiteKaisya.Name = "dsp_AiteKaisya"
        Me.dsp_AiteKaisya.Size = New System.Drawing.Size(393, _H_MAXDETAIL)
        Me.dsp_AiteKaisya.TabIndex = 802
        Me.dsp_AiteKaisya.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dsp_AiteTanto
        '
        Me.dsp_AiteTanto.AutoColor = False
        Me.dsp_AiteTanto.BackColor = System.Drawing.Color.Gray
        Me.dsp_AiteTanto.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_AiteTanto.FocusColor = System.Drawing.Color.Empty
        Me.dsp_AiteTanto.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_AiteTanto.ForeColor = System.Drawing.Color.White
        Me.dsp_AiteTanto.IsKey = False
        Me.dsp_AiteTanto.IsKeyEnabled = False
        Me.dsp_AiteTanto.Location = New System.Drawing.Point(252, 171)
        Me.dsp_AiteTanto.Name = "dsp_AiteTanto"
        Me.dsp_AiteTanto.Size = New System.Drawing.Size(393, _H_MAXDETAIL)
        Me.dsp_AiteTanto.TabIndex = 803
        Me.dsp_AiteTanto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Comment
        '
        Me.txt_Comment.AutoColor = True
        Me.txt_Comment.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Comment.DropDown.AllowDrop = False
        Me.txt_Comment.FocusColor = System.Drawing.Color.Empty
        Me.txt_Comment.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Comment.HighlightText = True
        Me.txt_Comment.IsKey = False
        Me.txt_Comment.IsKeyEnabled = True
        Me.txt_Comment.IsZeroSupplement = False
        Me.txt_Comment.Location = New System.Drawing.Point(136, 740)
        Me.txt_Comment.Name = "txt_Comment"
        Me.txt_Comment.Size = New System.Drawing.Size(838, _H_MAXDETAIL)
        Me.txt_Comment.TabIndex = 16
        Me.txt_Comment.Text = "C:\シール管理\サンプル向け\20161031.txt"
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
        Me.ExLabel5.Location = New System.Drawing.Point(12, 740)
        Me.ExLabel5.Name = "ExLabel5"
        Me.ExLabel5.Size = New System.Drawing.Size(123, _H_MAXDETAIL)
        Me.ExLabel5.TabIndex = 813
        Me.ExLabel5.Text = "明細コメント"
        Me.ExLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel7
        '
        Me.ExLabel7.AutoColor = True
        Me.ExLabel7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel7.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel7.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel7.ForeColor = System.Drawing.Color.Black
        Me.ExLabel7.IsKey = False
        Me.ExLabel7.IsKeyEnabled = False
        Me.ExLabel7.Location = New System.Drawing.Point(664, 204)
        Me.ExLabel7.Name = "ExLabel7"
        Me.ExLabel7.Size = New System.Drawing.Size(162, _H_MAXDETAIL)
        Me.ExLabel7.TabIndex = 812
        Me.ExLabel7.Text = "値札（シール）"
        Me.ExLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ExLabel7.Visible = False
        '
        'ExLabel6
        '
        Me.ExLabel6.AutoColor = True
        Me.ExLabel6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel6.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel6.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel6.ForeColor = System.Drawing.Color.Black
        Me.ExLabel6.IsKey = False
        Me.ExLabel6.IsKeyEnabled = False
        Me.ExLabel6.Location = New System.Drawing.Point(664, 178)
        Me.ExLabel6.Name = "ExLabel6"
        Me.ExLabel6.Size = New System.Drawing.Size(162, _H_MAXDETAIL)
        Me.ExLabel6.TabIndex = 811
        Me.ExLabel6.Text = "値札（下げ値札）"
        Me.ExLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ExLabel6.Visible = False
        '
        'ExLabel8
        '
        Me.ExLabel8.AutoColor = True
        Me.ExLabel8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel8.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel8.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel8.ForeColor = System.Drawing.Color.Black
        Me.ExLabel8.IsKey = False
        Me.ExLabel8.IsKeyEnabled = False
        Me.ExLabel8.Location = New System.Drawing.Point(664, 152)
        Me.ExLabel8.Name = "ExLabel8"
        Me.ExLabel8.Size = New System.Drawing.Size(161, _H_MAXDETAIL)
        Me.ExLabel8.TabIndex = 810
        Me.ExLabel8.Text = "アソート"
        Me.ExLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ExLabel8.Visible = False
        '
        'dsp_AsotoSize12FileInfo
        '
        Me.dsp_AsotoSize12FileInfo.AutoColor = False
        Me.dsp_AsotoSize12FileInfo.BackColor = System.Drawing.Color.Gray
        Me.dsp_AsotoSize12FileInfo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_AsotoSize12FileInfo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_AsotoSize12FileInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_AsotoSize12FileInfo.ForeColor = System.Drawing.Color.White
        Me.dsp_AsotoSize12FileInfo.IsKey = False
        Me.dsp_AsotoSize12FileInfo.IsKeyEnabled = False
        Me.dsp_AsotoSize12FileInfo.Location = New System.Drawing.Point(829, 204)
        Me.dsp_AsotoSize12FileInfo.Name = "dsp_AsotoSize12FileInfo"
        Me.dsp_AsotoSize12FileInfo.Size = New System.Drawing.Size(307, _H_MAXDETAIL)
        Me.dsp_AsotoSize12FileInfo.TabIndex = 809
        Me.dsp_AsotoSize12FileInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.dsp_AsotoSize12FileInfo.Visible = False
        '
        'dsp_NefudaFileInfo
        '
        Me.dsp_NefudaFileInfo.AutoColor = False
        Me.dsp_NefudaFileInfo.BackColor = System.Drawing.Color.Gray
        Me.dsp_NefudaFileInfo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_NefudaFileInfo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_NefudaFileInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_NefudaFileInfo.ForeColor = System.Drawing.Color.White
        Me.dsp_NefudaFileInfo.IsKey = False
        Me.dsp_NefudaFileInfo.IsKeyEnabled = False
        Me.dsp_NefudaFileInfo.Location = New System.Drawing.Point(829, 178)
        Me.dsp_NefudaFileInfo.Name = "dsp_NefudaFileInfo"
        Me.dsp_NefudaFileInfo.Size = New System.Drawing.Size(307, _H_MAXDETAIL)
        Me.dsp_NefudaFileInfo.TabIndex = 808
        Me.dsp_NefudaFileInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.dsp_NefudaFileInfo.Visible = False
        '
        'dsp_AsotoFileInfo
        '
        Me.dsp_AsotoFileInfo.AutoColor = False
        Me.dsp_AsotoFileInfo.BackColor = System.Drawing.Color.Gray
        Me.dsp_AsotoFileInfo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_AsotoFileInfo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_AsotoFileInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_AsotoFileInfo.ForeColor = System.Drawing.Color.White
        Me.dsp_AsotoFileInfo.IsKey = False
        Me.dsp_AsotoFileInfo.IsKeyEnabled = False
        Me.dsp_AsotoFileInfo.Location = New System.Drawing.Point(829, 152)
        Me.dsp_AsotoFileInfo.Name = "dsp_AsotoFileInfo"
        Me.dsp_AsotoFileInfo.Size = New System.Drawing.Size(307, _H_MAXDETAIL)
        Me.dsp_AsotoFileInfo.TabIndex = 807
        Me.dsp_AsotoFileInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.dsp_AsotoFileInfo.Visible = False
        '
        'txt_CsvDir
        '
        Me.txt_CsvDir.AutoColor = True
        Me.txt_CsvDir.DefaultColor = System.Drawing.Color.Empty
        Me.txt_CsvDir.DropDown.AllowDrop = False
        Me.txt_CsvDir.FocusColor = System.Drawing.Color.Empty
        Me.txt_CsvDir.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_CsvDir.HighlightText = True
        Me.txt_CsvDir.IsKey = False
        Me.txt_CsvDir.IsKeyEnabled = True
        Me.txt_CsvDir.IsZeroSupplement = False
        Me.txt_CsvDir.Location = New System.Drawing.Point(829, 125)
        Me.txt_CsvDir.Name = "txt_CsvDir"
        Me.txt_CsvDir.Size = New System.Drawing.Size(279, _H_MAXDETAIL)
        Me.txt_CsvDir.TabIndex = 7
        Me.txt_CsvDir.Text = "C:\シール管理\サンプル向け\20161031.txt"
        '
        'ExLabel16
        '
        Me.ExLabel16.AutoColor = True
        Me.ExLabel16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel16.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel16.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel16.ForeColor = System.Drawing.Color.Red
        Me.ExLabel16.IsKey = False
        Me.ExLabel16.IsKeyEnabled = False
        Me.ExLabel16.Location = New System.Drawing.Point(664, 125)
        Me.ExLabel16.Name = "ExLabel16"
        Me.ExLabel16.Size = New System.Drawing.Size(161, 24)
        Me.ExLabel16.TabIndex = 804
        Me.ExLabel16.Text = "印字ファイル場所"
        Me.ExLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearch_Folder
        '
        Me.btnSearch_Folder.AutoColor = True
        Me.btnSearch_Folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Folder.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Folder.FlatAppearance.BorderSize = 0
        Me.btnSearch_Folder.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Folder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Folder.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Folder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Folder.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSearch_Folder.ImageKey = "さがす.png"
        Me.btnSearch_Folder.ImageList = Me.ImageList
        Me.btnSearch_Folder.ImageOffKey = "さがす.png"
        Me.btnSearch_Folder.ImageOnKey = "さがすON.png"
        Me.btnSearch_Folder.IsKey = False
        Me.btnSearch_Folder.IsKeyEnabled = True
        Me.btnSearch_Folder.Location = New System.Drawing.Point(1108, 122)
        Me.btnSearch_Folder.Name = "btnSearch_Folder"
        Me.btnSearch_Folder.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch_Folder.TabIndex = 817
        Me.btnSearch_Folder.TabStop = False
        Me.btnSearch_Folder.UseVisualStyleBackColor = True
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, 0"
        Me.spdList.AutoColor = False
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = True
        Me.spdList.Location = New System.Drawing.Point(16, 323)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(1126, 214)
        Me.spdList.TabIndex = 9
        Me.spdList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 14
        Me.spdSheet.RowCount = 7
        Me.spdSheet.AllowNoteEdit = True
        Me.spdSheet.Cells.Get(0, 0).Value = 0
        Me.spdSheet.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 1).Value = "シール値札"
        Me.spdSheet.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 6).Value = "9999/99/99"
        Me.spdSheet.Cells.Get(0, 7).Value = 1
        Me.spdSheet.Cells.Get(0, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(0, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(1, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(2, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(3, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(4, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(5, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.Cells.Get(6, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Value = "　データ区分"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Value = "管理No"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.Red
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Value = "ファイル名"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Value = "STYLE №"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 4).Value = "数量"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 5).Value = "納品先"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 6).Value = "希望納期"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 2
        Me.spdSheet.ColumnHeader.Cells.Get(0, 7).Value = "ホルマリン検査"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 8).Value = "管理No"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 9).Value = "備考"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 10).Value = "非表示本社売上日"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 11).Value = "非表示発注管理番号"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 12).Value = "非表示管理番号"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 13).Value = "非表示ｱｿｰﾄｻｲｽﾞ12"
        Me.spdSheet.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spdSheet.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.Rows.Get(0).Height = 35.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 9
        NumberCellType13.MinimumValue = 0
        Me.spdSheet.Columns.Get(0).CellType = NumberCellType13
        Me.spdSheet.Columns.Get(0).Label = "　データ区分"
        Me.spdSheet.Columns.Get(0).Width = 20.0!
        Picture2.AlignHorz = FarPoint.Win.HorizontalAlignment.Center
        Picture2.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture2.TransparencyColor = System.Drawing.Color.Empty
        Picture2.TransparencyTolerance = 0
        TextCellType43.BackgroundImage = Picture2
        Me.spdSheet.Columns.Get(1).CellType = TextCellType43
        Me.spdSheet.Columns.Get(1).Label = "管理No"
        Me.spdSheet.Columns.Get(1).Locked = True
        Me.spdSheet.Columns.Get(1).Width = 94.0!
        Picture3.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture3.TransparencyColor = System.Drawing.Color.Empty
        Picture3.TransparencyTolerance = 0
        TextCellType44.BackgroundImage = Picture3
        TextCellType44.MaxLength = 20
        Me.spdSheet.Columns.Get(2).CellType = TextCellType44
        Me.spdSheet.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.spdSheet.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(2).Label = "ファイル名"
        Me.spdSheet.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(2).Width = 200.0!
        Picture4.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture4.TransparencyColor = System.Drawing.Color.Empty
        Picture4.TransparencyTolerance = 0
        TextCellType45.BackgroundImage = Picture4
        TextCellType45.MaxLength = 20
        Me.spdSheet.Columns.Get(3).CellType = TextCellType45
        Me.spdSheet.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(3).Label = "STYLE №"
        Me.spdSheet.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(3).Width = 170.0!
        Me.spdSheet.Columns.Get(4).CellType = TextCellType47
        Me.spdSheet.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spdSheet.Columns.Get(4).Label = "数量"
        Me.spdSheet.Columns.Get(4).Locked = True
        Me.spdSheet.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(4).Width = 95.0!
        Me.spdSheet.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(5).Label = "納品先"
        Me.spdSheet.Columns.Get(5).Locked = False
        Me.spdSheet.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(5).Width = 200.0!
        Picture5.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture5.TransparencyColor = System.Drawing.Color.Empty
        Picture5.TransparencyTolerance = 0
        TextCellType46.BackgroundImage = Picture5
        Me.spdSheet.Columns.Get(6).CellType = TextCellType46
        Me.spdSheet.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(6).Label = "希望納期"
        Me.spdSheet.Columns.Get(6).Locked = True
        Me.spdSheet.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(6).Width = 90.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 9
        NumberCellType14.MinimumValue = 0
        Me.spdSheet.Columns.Get(7).CellType = NumberCellType14
        Me.spdSheet.Columns.Get(7).Label = "ホルマリン検査"
        Me.spdSheet.Columns.Get(7).Width = 20.0!
        Picture6.AlignHorz = FarPoint.Win.HorizontalAlignment.Center
        Picture6.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture6.TransparencyColor = System.Drawing.Color.Empty
        Picture6.TransparencyTolerance = 0
        TextCellType51.BackgroundImage = Picture6
        Me.spdSheet.Columns.Get(8).CellType = TextCellType51
        Me.spdSheet.Columns.Get(8).Label = "管理No"
        Me.spdSheet.Columns.Get(8).Width = 69.0!
        Picture7.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture7.TransparencyColor = System.Drawing.Color.Empty
        Picture7.TransparencyTolerance = 0
        TextCellType48.BackgroundImage = Picture7
        TextCellType48.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType48.MaxLength = 20
        Me.spdSheet.Columns.Get(9).CellType = TextCellType48
        Me.spdSheet.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(9).Label = "備考"
        Me.spdSheet.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(9).Width = 130.0!
        Me.spdSheet.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(10).Label = "非表示本社売上日"
        Me.spdSheet.Columns.Get(10).Locked = False
        Me.spdSheet.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(10).Width = 140.0!
        Me.spdSheet.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(11).Label = "非表示発注管理番号"
        Me.spdSheet.Columns.Get(11).Locked = False
        Me.spdSheet.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(11).Width = 140.0!
        Me.spdSheet.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(12).Label = "非表示管理番号"
        Me.spdSheet.Columns.Get(12).Locked = False
        Me.spdSheet.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(12).Width = 140.0!
        Me.spdSheet.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(13).Label = "非表示ｱｿｰﾄｻｲｽﾞ12"
        Me.spdSheet.Columns.Get(13).Locked = False
        Me.spdSheet.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(13).Width = 140.0!
        Me.spdSheet.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Gray)
        Me.spdSheet.RowHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.RowHeader.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(1, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(1, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(1, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(2, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(2, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(2, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(3, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(3, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(3, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(4, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(4, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(4, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(5, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(5, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(5, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Cells.Get(6, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.Cells.Get(6, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.RowHeader.Cells.Get(6, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spdSheet.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.Rows.Get(0).Height = 22.0!
        Me.spdSheet.Rows.Get(1).Height = 22.0!
        Me.spdSheet.Rows.Get(2).Height = 22.0!
        Me.spdSheet.Rows.Get(3).Height = 22.0!
        Me.spdSheet.Rows.Get(4).Height = 22.0!
        Me.spdSheet.Rows.Get(5).Height = 22.0!
        Me.spdSheet.Rows.Get(6).Height = 22.0!
        Me.spdSheet.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Gray)
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ExLabel9
        '
        Me.ExLabel9.AutoColor = False
        Me.ExLabel9.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel9.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel9.IsKey = False
        Me.ExLabel9.IsKeyEnabled = False
        Me.ExLabel9.Location = New System.Drawing.Point(896, 280)
        Me.ExLabel9.Name = "ExLabel9"
        Me.ExLabel9.Size = New System.Drawing.Size(253, 20)
        Me.ExLabel9.TabIndex = 820
        Me.ExLabel9.Text = "ホルマリン検査（0=しない 1=する）"
        Me.ExLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel10
        '
        Me.ExLabel10.AutoColor = False
        Me.ExLabel10.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel10.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel10.IsKey = False
        Me.ExLabel10.IsKeyEnabled = False
        Me.ExLabel10.Location = New System.Drawing.Point(54, 302)
        Me.ExLabel10.Name = "ExLabel10"
        Me.ExLabel10.Size = New System.Drawing.Size(347, 20)
        Me.ExLabel10.TabIndex = 819
        Me.ExLabel10.Text = "データ区分(0=アソート 1=下げ値札 2=シール値札)"
        Me.ExLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel11
        '
        Me.ExLabel11.AutoColor = False
        Me.ExLabel11.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel11.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel11.IsKey = False
        Me.ExLabel11.IsKeyEnabled = False
        Me.ExLabel11.Location = New System.Drawing.Point(661, 106)
        Me.ExLabel11.Name = "ExLabel11"
        Me.ExLabel11.Size = New System.Drawing.Size(441, 19)
        Me.ExLabel11.TabIndex = 821
        Me.ExLabel11.Text = "印字ファイルは、印刷処理で生成されます。"
        Me.ExLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbx_HachusyoList
        '
        Me.cbx_HachusyoList.AutoColor = True
        Me.cbx_HachusyoList.AutoSize = True
        Me.cbx_HachusyoList.CheckedValue = "1"
        Me.cbx_HachusyoList.DefaultColor = System.Drawing.Color.Empty
        Me.cbx_HachusyoList.FocusColor = System.Drawing.Color.Empty
        Me.cbx_HachusyoList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_HachusyoList.IsKey = False
        Me.cbx_HachusyoList.IsKeyEnabled = True
        Me.cbx_HachusyoList.Location = New System.Drawing.Point(9, 34)
        Me.cbx_HachusyoList.Name = "cbx_HachusyoList"
        Me.cbx_HachusyoList.Size = New System.Drawing.Size(74, 19)
        Me.cbx_HachusyoList.TabIndex = 822
        Me.cbx_HachusyoList.Text = _H_REPORTSHEET
        Me.cbx_HachusyoList.UncheckedValue = "0"
        Me.cbx_HachusyoList.UseVisualStyleBackColor = True
        '
        'cbx_PackingList
        '
        Me.cbx_PackingList.AutoColor = True
        Me.cbx_PackingList.AutoSize = True
        Me.cbx_PackingList.CheckedValue = "1"
        Me.cbx_PackingList.DefaultColor = System.Drawing.Color.Empty
        Me.cbx_PackingList.FocusColor = System.Drawing.Color.Empty
        Me.cbx_PackingList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_PackingList.IsKey = False
        Me.cbx_PackingList.IsKeyEnabled = True
        Me.cbx_PackingList.Location = New System.Drawing.Point(9, 77)
        Me.cbx_PackingList.Name = "cbx_PackingList"
        Me.cbx_PackingList.Size = New System.Drawing.Size(154, 19)
        Me.cbx_PackingList.TabIndex = 823
        Me.cbx_PackingList.Text = _P_REPORTSHEET
        Me.cbx_PackingList.UncheckedValue = "0"
        Me.cbx_PackingList.UseVisualStyleBackColor = True
        '
        'cbx_CsvFile
        '
        Me.cbx_CsvFile.AutoColor = True
        Me.cbx_CsvFile.AutoSize = True
        Me.cbx_CsvFile.CheckedValue = "1"
        Me.cbx_CsvFile.DefaultColor = System.Drawing.Color.Empty
        Me.cbx_CsvFile.FocusColor = System.Drawing.Color.Empty
        Me.cbx_CsvFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_CsvFile.IsKey = False
        Me.cbx_CsvFile.IsKeyEnabled = True
        Me.cbx_CsvFile.Location = New System.Drawing.Point(9, 120)
        Me.cbx_CsvFile.Name = "cbx_CsvFile"
        Me.cbx_CsvFile.Size = New System.Drawing.Size(170, 19)
        Me.cbx_CsvFile.TabIndex = 824
        Me.cbx_CsvFile.Text = "対象印字データ生成"
        Me.cbx_CsvFile.UncheckedValue = "0"
        Me.cbx_CsvFile.UseVisualStyleBackColor = True
        '
        'ExGroupBox1
        '
        Me.ExGroupBox1.Controls.Add(Me.cbx_HachusyoList)
        Me.ExGroupBox1.Controls.Add(Me.cbx_CsvFile)
        Me.ExGroupBox1.Controls.Add(Me.cbx_PackingList)
        Me.ExGroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExGroupBox1.Location = New System.Drawing.Point(980, 595)
        Me.ExGroupBox1.Name = "ExGroupBox1"
        Me.ExGroupBox1.Size = New System.Drawing.Size(184, 163)
        Me.ExGroupBox1.TabIndex = 825
        Me.ExGroupBox1.TabStop = False
        Me.ExGroupBox1.Text = "更新後、実行する処理"
        '
        'cbx_HonsyaUriYmd
        '
        Me.cbx_HonsyaUriYmd.AutoColor = True
        Me.cbx_HonsyaUriYmd.AutoSize = True
        Me.cbx_HonsyaUriYmd.CheckedValue = "1"
        Me.cbx_HonsyaUriYmd.DefaultColor = System.Drawing.Color.Empty
        Me.cbx_HonsyaUriYmd.FocusColor = System.Drawing.Color.Empty
        Me.cbx_HonsyaUriYmd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_HonsyaUriYmd.ForeColor = System.Drawing.Color.Red
        Me.cbx_HonsyaUriYmd.IsKey = False
        Me.cbx_HonsyaUriYmd.IsKeyEnabled = True
        Me.cbx_HonsyaUriYmd.Location = New System.Drawing.Point(931, 559)
        Me.cbx_HonsyaUriYmd.Name = "cbx_HonsyaUriYmd"
        Me.cbx_HonsyaUriYmd.Size = New System.Drawing.Size(218, 19)
        Me.cbx_HonsyaUriYmd.TabIndex = 826
        Me.cbx_HonsyaUriYmd.Text = "本社用売上日を初期化する"
        Me.cbx_HonsyaUriYmd.UncheckedValue = "0"
        Me.cbx_HonsyaUriYmd.UseVisualStyleBackColor = True
        '
        'ExLabel12
        '
        Me.ExLabel12.AutoColor = True
        Me.ExLabel12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel12.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel12.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel12.ForeColor = System.Drawing.Color.Red
        Me.ExLabel12.IsKey = False
        Me.ExLabel12.IsKeyEnabled = False
        Me.ExLabel12.Location = New System.Drawing.Point(19, 266)
        Me.ExLabel12.Name = "ExLabel12"
        Me.ExLabel12.Size = New System.Drawing.Size(129, 24)
        Me.ExLabel12.TabIndex = 827
        Me.ExLabel12.Text = "Index-No"
        Me.ExLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.txt_IndexNo.IsKeyEnabled = True
        Me.txt_IndexNo.IsZeroSupplement = False
        Me.txt_IndexNo.Location = New System.Drawing.Point(149, 266)
        Me.txt_IndexNo.Name = "txt_IndexNo"
        Me.txt_IndexNo.Size = New System.Drawing.Size(170, 24)
        Me.txt_IndexNo.TabIndex = 5
        Me.txt_IndexNo.Text = "123456789012345"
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
        Me.txt_RefNo.IsKeyEnabled = True
        Me.txt_RefNo.IsZeroSupplement = False
        Me.txt_RefNo.Location = New System.Drawing.Point(462, 268)
        Me.txt_RefNo.Name = "txt_RefNo"
        Me.txt_RefNo.Size = New System.Drawing.Size(117, _H_MAXDETAIL)
        Me.txt_RefNo.TabIndex = 6
        Me.txt_RefNo.Text = "1234567890"
        '
        'ExLabel13
        '
        Me.ExLabel13.AutoColor = True
        Me.ExLabel13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel13.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel13.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel13.ForeColor = System.Drawing.Color.Red
        Me.ExLabel13.IsKey = False
        Me.ExLabel13.IsKeyEnabled = False
        Me.ExLabel13.Location = New System.Drawing.Point(341, 267)
        Me.ExLabel13.Name = "ExLabel13"
        Me.ExLabel13.Size = New System.Drawing.Size(119, _H_MAXDETAIL)
        Me.ExLabel13.TabIndex = 830
        Me.ExLabel13.Text = "Ref-No"
        Me.ExLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ExLabel14.Location = New System.Drawing.Point(664, 247)
        Me.ExLabel14.Name = "ExLabel14"
        Me.ExLabel14.Size = New System.Drawing.Size(162, _H_MAXDETAIL)
        Me.ExLabel14.TabIndex = 831
        Me.ExLabel14.Text = "invoice No"
        Me.ExLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Invoice
        '
        Me.txt_Invoice.AutoColor = True
        Me.txt_Invoice.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Invoice.DropDown.AllowDrop = False
        Me.txt_Invoice.FocusColor = System.Drawing.Color.Empty
        Me.txt_Invoice.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Invoice.HighlightText = True
        Me.txt_Invoice.IsKey = False
        Me.txt_Invoice.IsKeyEnabled = True
        Me.txt_Invoice.IsZeroSupplement = False
        Me.txt_Invoice.Location = New System.Drawing.Point(829, 247)
        Me.txt_Invoice.Name = "txt_Invoice"
        Me.txt_Invoice.Size = New System.Drawing.Size(170, 24)
        Me.txt_Invoice.TabIndex = 8
        Me.txt_Invoice.Text = "123456789012345"
        '
        'btnSearch_Index
        '
        Me.btnSearch_Index.AutoColor = True
        Me.btnSearch_Index.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Index.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Index.FlatAppearance.BorderSize = 0
        Me.btnSearch_Index.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Index.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Index.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Index.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Index.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSearch_Index.ImageKey = "さがす.png"
        Me.btnSearch_Index.ImageList = Me.ImageList
        Me.btnSearch_Index.ImageOffKey = "さがす.png"
        Me.btnSearch_Index.ImageOnKey = "さがすON.png"
        Me.btnSearch_Index.IsKey = False
        Me.btnSearch_Index.IsKeyEnabled = True
        Me.btnSearch_Index.Location = New System.Drawing.Point(580, 265)
        Me.btnSearch_Index.Name = "btnSearch_Index"
        Me.btnSearch_Index.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch_Index.TabIndex = 832
        Me.btnSearch_Index.TabStop = False
        Me.btnSearch_Index.UseVisualStyleBackColor = True
        '
        'ExLabel15
        '
        Me.ExLabel15.AutoColor = False
        Me.ExLabel15.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel15.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel15.IsKey = False
        Me.ExLabel15.IsKeyEnabled = False
        Me.ExLabel15.Location = New System.Drawing.Point(791, 300)
        Me.ExLabel15.Name = "ExLabel15"
        Me.ExLabel15.Size = New System.Drawing.Size(347, 20)
        Me.ExLabel15.TabIndex = 833
        Me.ExLabel15.Text = "ファイル名が空白の場合、その行は初期化されます。"
        Me.ExLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dsp_CsvKigo
        '
        Me.dsp_CsvKigo.AutoColor = False
        Me.dsp_CsvKigo.BackColor = System.Drawing.Color.Gray
        Me.dsp_CsvKigo.DefaultColor = System.Drawing.Color.Empty
        Me.dsp_CsvKigo.FocusColor = System.Drawing.Color.Empty
        Me.dsp_CsvKigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dsp_CsvKigo.ForeColor = System.Drawing.Color.White
        Me.dsp_CsvKigo.IsKey = False
        Me.dsp_CsvKigo.IsKeyEnabled = False
        Me.dsp_CsvKigo.Location = New System.Drawing.Point(1033, 246)
        Me.dsp_CsvKigo.Name = "dsp_CsvKigo"
        Me.dsp_CsvKigo.Size = New System.Drawing.Size(137, _H_MAXDETAIL)
        Me.dsp_CsvKigo.TabIndex = 834
        Me.dsp_CsvKigo.Text = "非表示得意先記号"
        Me.dsp_CsvKigo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.dsp_CsvKigo.Visible = False
        '
        'dspYoteiKanriNo
        '
        Me.dspYoteiKanriNo.AutoColor = False
        Me.dspYoteiKanriNo.BackColor = System.Drawing.Color.Gray
        Me.dspYoteiKanriNo.DefaultColor = System.Drawing.Color.Empty
        Me.dspYoteiKanriNo.FocusColor = System.Drawing.Color.Empty
        Me.dspYoteiKanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dspYoteiKanriNo.ForeColor = System.Drawing.Color.White
        Me.dspYoteiKanriNo.IsKey = False
        Me.dspYoteiKanriNo.IsKeyEnabled = False
        Me.dspYoteiKanriNo.Location = New System.Drawing.Point(987, 221)
        Me.dspYoteiKanriNo.Name = "dspYoteiKanriNo"
        Me.dspYoteiKanriNo.Size = New System.Drawing.Size(183, _H_MAXDETAIL)
        Me.dspYoteiKanriNo.TabIndex = 835
        Me.dspYoteiKanriNo.Text = "非表示予定発注管理番号"
        Me.dspYoteiKanriNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.dspYoteiKanriNo.Visible = False
        '
        'lblSize12
        '
        Me.lblSize12.AutoColor = False
        Me.lblSize12.DefaultColor = System.Drawing.Color.Empty
        Me.lblSize12.FocusColor = System.Drawing.Color.Empty
        Me.lblSize12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSize12.ForeColor = System.Drawing.Color.Red
        Me.lblSize12.IsKey = False
        Me.lblSize12.IsKeyEnabled = False
        Me.lblSize12.Location = New System.Drawing.Point(688, 300)
        Me.lblSize12.Name = "lblSize12"
        Me.lblSize12.Size = New System.Drawing.Size(97, 20)
        Me.lblSize12.TabIndex = 836
        Me.lblSize12.Text = "ｱｿｰﾄｻｲｽﾞ12"
        Me.lblSize12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MSE103
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1172, 789)
        Me.Controls.Add(Me.lblSize12)
        Me.Controls.Add(Me.dspYoteiKanriNo)
        Me.Controls.Add(Me.dsp_CsvKigo)
        Me.Controls.Add(Me.ExLabel15)
        Me.Controls.Add(Me.btnSearch_Index)
        Me.Controls.Add(Me.txt_Invoice)
        Me.Controls.Add(Me.ExLabel14)
        Me.Controls.Add(Me.txt_IndexNo)
        Me.Controls.Add(Me.txt_RefNo)
        Me.Controls.Add(Me.ExLabel13)
        Me.Controls.Add(Me.ExLabel12)
        Me.Controls.Add(Me.cbx_HonsyaUriYmd)
        Me.Controls.Add(Me.ExGroupBox1)
        Me.Controls.Add(Me.ExLabel11)
        Me.Controls.Add(Me.spdList)
        Me.Controls.Add(Me.btnSearch_Folder)
        Me.Controls.Add(Me.txt_Comment)
        Me.Controls.Add(Me.ExLabel5)
        Me.Controls.Add(Me.ExLabel7)
        Me.Controls.Add(Me.ExLabel6)
        Me.Controls.Add(Me.ExLabel8)
        Me.Controls.Add(Me.dsp_AsotoSize12FileInfo)
        Me.Controls.Add(Me.dsp_NefudaFileInfo)
        Me.Controls.Add(Me.dsp_AsotoFileInfo)
        Me.Controls.Add(Me.txt_CsvDir)
        Me.Controls.Add(Me.ExLabel16)
        Me.Controls.Add(Me.dsp_AiteTanto)
        Me.Controls.Add(Me.dsp_AiteKaisya)
        Me.Controls.Add(Me.btnSearch_Tanto)
        Me.Controls.Add(Me.btnSearch_AiteTanto)
        Me.Controls.Add(Me.btnSearch_AiteKaisya)
        Me.Controls.Add(Me.txt_Biko6)
        Me.Controls.Add(Me.txt_Biko5)
        Me.Controls.Add(Me.txt_Biko4)
        Me.Controls.Add(Me.txt_Biko3)
        Me.Controls.Add(Me.txt_Biko2)
        Me.Controls.Add(Me.txt_Biko1)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.dte_HacchuYmd)
        Me.Controls.Add(Me.ExLabel21)
        Me.Controls.Add(Me.dsp_TantoName)
        Me.Controls.Add(Me.txt_TantoCode)
        Me.Controls.Add(Me.ExLabel3)
        Me.Controls.Add(Me.txt_AiteTanto)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.txt_AiteKaisya)
        Me.Controls.Add(Me.ExLabel17)
        Me.Controls.Add(Me.dsp_Total)
        Me.Controls.Add(Me.txt_KanriNo)
        Me.Controls.Add(Me.btnSearch_KanriNo)
        Me.Controls.Add(Me.ExLabel18)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.ExLabel9)
        Me.Controls.Add(Me.ExLabel10)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MSE103"
        Me.Text = "発注書作成"
        Me.Controls.SetChildIndex(Me.ExLabel10, 0)
        Me.Controls.SetChildIndex(Me.ExLabel9, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.ExLabel18, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_KanriNo, 0)
        Me.Controls.SetChildIndex(Me.txt_KanriNo, 0)
        Me.Controls.SetChildIndex(Me.btnNew, 0)
        Me.Controls.SetChildIndex(Me.btnEdit, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.dsp_Total, 0)
        Me.Controls.SetChildIndex(Me.ExLabel17, 0)
        Me.Controls.SetChildIndex(Me.txt_AiteKaisya, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.txt_AiteTanto, 0)
        Me.Controls.SetChildIndex(Me.ExLabel3, 0)
        Me.Controls.SetChildIndex(Me.txt_TantoCode, 0)
        Me.Controls.SetChildIndex(Me.dsp_TantoName, 0)
        Me.Controls.SetChildIndex(Me.ExLabel21, 0)
        Me.Controls.SetChildIndex(Me.dte_HacchuYmd, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.txt_Biko1, 0)
        Me.Controls.SetChildIndex(Me.txt_Biko2, 0)
        Me.Controls.SetChildIndex(Me.txt_Biko3, 0)
        Me.Controls.SetChildIndex(Me.txt_Biko4, 0)
        Me.Controls.SetChildIndex(Me.txt_Biko5, 0)
        Me.Controls.SetChildIndex(Me.txt_Biko6, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_AiteKaisya, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_AiteTanto, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Tanto, 0)
        Me.Controls.SetChildIndex(Me.dsp_AiteKaisya, 0)
        Me.Controls.SetChildIndex(Me.dsp_AiteTanto, 0)
        Me.Controls.SetChildIndex(Me.ExLabel16, 0)
        Me.Controls.SetChildIndex(Me.txt_CsvDir, 0)
        Me.Controls.SetChildIndex(Me.dsp_AsotoFileInfo, 0)
        Me.Controls.SetChildIndex(Me.dsp_NefudaFileInfo, 0)
        Me.Controls.SetChildIndex(Me.dsp_AsotoSize12FileInfo, 0)
        Me.Controls.SetChildIndex(Me.ExLabel8, 0)
        Me.Controls.SetChildIndex(Me.ExLabel6, 0)
        Me.Controls.SetChildIndex(Me.ExLabel7, 0)
        Me.Controls.SetChildIndex(Me.ExLabel5, 0)
        Me.Controls.SetChildIndex(Me.txt_Comment, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Folder, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel11, 0)
        Me.Controls.SetChildIndex(Me.ExGroupBox1, 0)
        Me.Controls.SetChildIndex(Me.cbx_HonsyaUriYmd, 0)
        Me.Controls.SetChildIndex(Me.ExLabel12, 0)
        Me.Controls.SetChildIndex(Me.ExLabel13, 0)
        Me.Controls.SetChildIndex(Me.txt_RefNo, 0)
        Me.Controls.SetChildIndex(Me.txt_IndexNo, 0)
        Me.Controls.SetChildIndex(Me.ExLabel14, 0)
        Me.Controls.SetChildIndex(Me.txt_Invoice, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Index, 0)
        Me.Controls.SetChildIndex(Me.ExLabel15, 0)
        Me.Controls.SetChildIndex(Me.dsp_CsvKigo, 0)
        Me.Controls.SetChildIndex(Me.dspYoteiKanriNo, 0)
        Me.Controls.SetChildIndex(Me.lblSize12, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txt_KanriNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Biko6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Biko5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Biko4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Biko3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Biko2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Biko1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dte_HacchuYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_TantoCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_AiteTanto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_AiteKaisya, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Comment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_CsvDir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExGroupBox1.ResumeLayout(False)
        Me.ExGroupBox1.PerformLayout()
        CType(Me.txt_IndexNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_RefNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Invoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
