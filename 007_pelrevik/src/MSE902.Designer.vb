<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSE902
    Inherits CommonForm.MasterForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE902))
        Me.btnSearch_Tokui = New CommonControl.ExSearchButton
        Me.btnImgListSearch = New System.Windows.Forms.ImageList(Me.components)
        Me.ExLabel1 = New CommonControl.ExLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_EditMsg = New System.Windows.Forms.Label
        Me.ExLabel11 = New CommonControl.ExLabel
        Me.txt_CODE = New CommonControl.ExText
        Me.txt_NAME = New CommonControl.ExText
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSHcopy = New CommonControl.ExCustomButton
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_DeleteMsg = New System.Windows.Forms.Label
        Me.ExLabel2 = New CommonControl.ExLabel
        Me.txt_TEL = New CommonControl.ExText
        Me.ExLabel3 = New CommonControl.ExLabel
        Me.txt_HonsyaCode = New CommonControl.ExText
        Me.txt_AsotoMaker = New CommonControl.ExText
        Me.ExLabel4 = New CommonControl.ExLabel
        Me.ExLabel5 = New CommonControl.ExLabel
        Me.num_UriTankaKazeiAsoto = New CommonControl.ExNumber(Me.components)
        Me.ExLabel6 = New CommonControl.ExLabel
        Me.ExLabel7 = New CommonControl.ExLabel
        Me.ExLabel8 = New CommonControl.ExLabel
        Me.num_UriTankaKazeiSeal = New CommonControl.ExNumber(Me.components)
        Me.num_UriTankaKazeiLabel = New CommonControl.ExNumber(Me.components)
        Me.ExLabel9 = New CommonControl.ExLabel
        Me.num_UriTankaHiKazeiLabel = New CommonControl.ExNumber(Me.components)
        Me.num_UriTankaHiKazeiSeal = New CommonControl.ExNumber(Me.components)
        Me.num_UriTankaHiKazeiAsoto = New CommonControl.ExNumber(Me.components)
        Me.ExLabel10 = New CommonControl.ExLabel
        Me.ExLabel12 = New CommonControl.ExLabel
        Me.num_IriTankaHiKazeiLabel = New CommonControl.ExNumber(Me.components)
        Me.num_IriTankaHiKazeiSeal = New CommonControl.ExNumber(Me.components)
        Me.num_IriTankaHiKazeiAsoto = New CommonControl.ExNumber(Me.components)
        Me.ExLabel13 = New CommonControl.ExLabel
        Me.num_IriTankaKazeiLabel = New CommonControl.ExNumber(Me.components)
        Me.num_IriTankaKazeiSeal = New CommonControl.ExNumber(Me.components)
        Me.ExLabel14 = New CommonControl.ExLabel
        Me.num_IriTankaKazeiAsoto = New CommonControl.ExNumber(Me.components)
        Me.txt_HonsyaHinmeiSento = New CommonControl.ExText
        Me.ExLabel15 = New CommonControl.ExLabel
        Me.ExLabel16 = New CommonControl.ExLabel
        Me.txt_CsvSento = New CommonControl.ExText
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txt_CODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_HonsyaCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_AsotoMaker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_UriTankaKazeiAsoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_UriTankaKazeiSeal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_UriTankaKazeiLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_UriTankaHiKazeiLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_UriTankaHiKazeiSeal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_UriTankaHiKazeiAsoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_IriTankaHiKazeiLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_IriTankaHiKazeiSeal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_IriTankaHiKazeiAsoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_IriTankaKazeiLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_IriTankaKazeiSeal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_IriTankaKazeiAsoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_HonsyaHinmeiSento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_CsvSento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Size = New System.Drawing.Size(1038, 83)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(158, 29)
        Me.lblMenuBarTitle1.Text = "得意先情報"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(129, 29)
        Me.lblMenuBarTitle2.Text = "登録保守"
        '
        'btnSearch_Tokui
        '
        Me.btnSearch_Tokui.AutoColor = True
        Me.btnSearch_Tokui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_Tokui.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_Tokui.FlatAppearance.BorderSize = 0
        Me.btnSearch_Tokui.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_Tokui.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_Tokui.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_Tokui.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_Tokui.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_Tokui.ImageKey = "さがす.png"
        Me.btnSearch_Tokui.ImageList = Me.btnImgListSearch
        Me.btnSearch_Tokui.ImageOffKey = "さがす.png"
        Me.btnSearch_Tokui.ImageOnKey = "さがすON.png"
        Me.btnSearch_Tokui.IsKey = True
        Me.btnSearch_Tokui.IsKeyEnabled = True
        Me.btnSearch_Tokui.Location = New System.Drawing.Point(269, 121)
        Me.btnSearch_Tokui.Name = "btnSearch_Tokui"
        Me.btnSearch_Tokui.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_Tokui.TabIndex = 35
        Me.btnSearch_Tokui.TabStop = False
        Me.btnSearch_Tokui.UseVisualStyleBackColor = False
        '
        'btnImgListSearch
        '
        Me.btnImgListSearch.ImageStream = CType(resources.GetObject("btnImgListSearch.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgListSearch.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgListSearch.Images.SetKeyName(0, "さがすON.png")
        Me.btnImgListSearch.Images.SetKeyName(1, "さがす.png")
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
        Me.ExLabel1.Location = New System.Drawing.Point(41, 125)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel1.TabIndex = 34
        Me.ExLabel1.Text = "得意先コード"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(364, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 15)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "取引先管理№"
        '
        'lbl_EditMsg
        '
        Me.lbl_EditMsg.AutoSize = True
        Me.lbl_EditMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_EditMsg.ForeColor = System.Drawing.Color.Red
        Me.lbl_EditMsg.Location = New System.Drawing.Point(307, 129)
        Me.lbl_EditMsg.Name = "lbl_EditMsg"
        Me.lbl_EditMsg.Size = New System.Drawing.Size(231, 15)
        Me.lbl_EditMsg.TabIndex = 79
        Me.lbl_EditMsg.Text = "新しい情報を登録します．．．"
        '
        'ExLabel11
        '
        Me.ExLabel11.AutoColor = True
        Me.ExLabel11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel11.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel11.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel11.ForeColor = System.Drawing.Color.Red
        Me.ExLabel11.IsKey = False
        Me.ExLabel11.IsKeyEnabled = False
        Me.ExLabel11.Location = New System.Drawing.Point(21, 217)
        Me.ExLabel11.Name = "ExLabel11"
        Me.ExLabel11.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel11.TabIndex = 131
        Me.ExLabel11.Text = "得意先名"
        Me.ExLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_CODE
        '
        Me.txt_CODE.AutoColor = True
        Me.txt_CODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_CODE.DropDown.AllowDrop = False
        Me.txt_CODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_CODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_CODE.HighlightText = True
        Me.txt_CODE.IsKey = True
        Me.txt_CODE.IsKeyEnabled = True
        Me.txt_CODE.IsZeroSupplement = False
        Me.txt_CODE.Location = New System.Drawing.Point(181, 125)
        Me.txt_CODE.Name = "txt_CODE"
        Me.txt_CODE.Size = New System.Drawing.Size(90, 23)
        Me.txt_CODE.TabIndex = 0
        Me.txt_CODE.Text = "99999"
        '
        'txt_NAME
        '
        Me.txt_NAME.AutoColor = True
        Me.txt_NAME.DefaultColor = System.Drawing.Color.Empty
        Me.txt_NAME.DropDown.AllowDrop = False
        Me.txt_NAME.FocusColor = System.Drawing.Color.Empty
        Me.txt_NAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_NAME.HighlightText = True
        Me.txt_NAME.IsKey = False
        Me.txt_NAME.IsKeyEnabled = True
        Me.txt_NAME.IsZeroSupplement = False
        Me.txt_NAME.Location = New System.Drawing.Point(162, 217)
        Me.txt_NAME.Name = "txt_NAME"
        Me.txt_NAME.Size = New System.Drawing.Size(424, 23)
        Me.txt_NAME.TabIndex = 1
        Me.txt_NAME.Text = "あいうえおかきくけこさしすせそたちつてとなにぬねの"
        '
        'GcShortcut1
        '
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "汎用ボタン.png")
        Me.ImageList2.Images.SetKeyName(1, "汎用ボタンON.png")
        '
        'btnSHcopy
        '
        Me.btnSHcopy.AutoColor = True
        Me.btnSHcopy.BackColor = System.Drawing.Color.Transparent
        Me.btnSHcopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSHcopy.DefaultColor = System.Drawing.Color.Empty
        Me.btnSHcopy.Enabled = False
        Me.btnSHcopy.FlatAppearance.BorderSize = 0
        Me.btnSHcopy.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSHcopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSHcopy.FocusColor = System.Drawing.Color.Empty
        Me.btnSHcopy.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHcopy.ForeColor = System.Drawing.Color.White
        Me.btnSHcopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSHcopy.ImageKey = "汎用ボタン.png"
        Me.btnSHcopy.ImageList = Me.ImageList2
        Me.btnSHcopy.ImageOffKey = "汎用ボタン.png"
        Me.btnSHcopy.ImageOnKey = "汎用ボタンON.png"
        Me.btnSHcopy.IsKey = False
        Me.btnSHcopy.IsKeyEnabled = True
        Me.btnSHcopy.Location = New System.Drawing.Point(532, 121)
        Me.btnSHcopy.Name = "btnSHcopy"
        Me.btnSHcopy.Size = New System.Drawing.Size(139, 25)
        Me.btnSHcopy.TabIndex = 616
        Me.btnSHcopy.TabStop = False
        Me.btnSHcopy.Text = "［複写］　"
        Me.btnSHcopy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSHcopy.UseVisualStyleBackColor = False
        '
        'btnImgList
        '
        Me.btnImgList.ImageStream = CType(resources.GetObject("btnImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgList.Images.SetKeyName(0, "行削除.png")
        Me.btnImgList.Images.SetKeyName(1, "行削除ON.png")
        Me.btnImgList.Images.SetKeyName(2, "行挿入.png")
        Me.btnImgList.Images.SetKeyName(3, "行挿入ON.png")
        '
        'lbl_DeleteMsg
        '
        Me.lbl_DeleteMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DeleteMsg.ForeColor = System.Drawing.Color.Red
        Me.lbl_DeleteMsg.Location = New System.Drawing.Point(701, 86)
        Me.lbl_DeleteMsg.Name = "lbl_DeleteMsg"
        Me.lbl_DeleteMsg.Size = New System.Drawing.Size(325, 40)
        Me.lbl_DeleteMsg.TabIndex = 623
        Me.lbl_DeleteMsg.Text = "商品マスタを完全に削除します。"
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
        Me.ExLabel2.Location = New System.Drawing.Point(21, 256)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel2.TabIndex = 624
        Me.ExLabel2.Text = "電話番号"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_TEL
        '
        Me.txt_TEL.AutoColor = True
        Me.txt_TEL.DefaultColor = System.Drawing.Color.Empty
        Me.txt_TEL.DropDown.AllowDrop = False
        Me.txt_TEL.FocusColor = System.Drawing.Color.Empty
        Me.txt_TEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TEL.HighlightText = True
        Me.txt_TEL.IsKey = False
        Me.txt_TEL.IsKeyEnabled = True
        Me.txt_TEL.IsZeroSupplement = False
        Me.txt_TEL.Location = New System.Drawing.Point(163, 256)
        Me.txt_TEL.Name = "txt_TEL"
        Me.txt_TEL.Size = New System.Drawing.Size(225, 23)
        Me.txt_TEL.TabIndex = 2
        Me.txt_TEL.Text = "12345678901234567890"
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
        Me.ExLabel3.Location = New System.Drawing.Point(21, 295)
        Me.ExLabel3.Name = "ExLabel3"
        Me.ExLabel3.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel3.TabIndex = 625
        Me.ExLabel3.Text = "本社得意先CD"
        Me.ExLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_HonsyaCode
        '
        Me.txt_HonsyaCode.AutoColor = True
        Me.txt_HonsyaCode.DefaultColor = System.Drawing.Color.Empty
        Me.txt_HonsyaCode.DropDown.AllowDrop = False
        Me.txt_HonsyaCode.FocusColor = System.Drawing.Color.Empty
        Me.txt_HonsyaCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_HonsyaCode.HighlightText = True
        Me.txt_HonsyaCode.IsKey = False
        Me.txt_HonsyaCode.IsKeyEnabled = True
        Me.txt_HonsyaCode.IsZeroSupplement = False
        Me.txt_HonsyaCode.Location = New System.Drawing.Point(162, 295)
        Me.txt_HonsyaCode.Name = "txt_HonsyaCode"
        Me.txt_HonsyaCode.Size = New System.Drawing.Size(65, 23)
        Me.txt_HonsyaCode.TabIndex = 3
        Me.txt_HonsyaCode.Text = "12345"
        '
        'txt_AsotoMaker
        '
        Me.txt_AsotoMaker.AutoColor = True
        Me.txt_AsotoMaker.DefaultColor = System.Drawing.Color.Empty
        Me.txt_AsotoMaker.DropDown.AllowDrop = False
        Me.txt_AsotoMaker.FocusColor = System.Drawing.Color.Empty
        Me.txt_AsotoMaker.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_AsotoMaker.HighlightText = True
        Me.txt_AsotoMaker.IsKey = False
        Me.txt_AsotoMaker.IsKeyEnabled = True
        Me.txt_AsotoMaker.IsZeroSupplement = False
        Me.txt_AsotoMaker.Location = New System.Drawing.Point(162, 333)
        Me.txt_AsotoMaker.Name = "txt_AsotoMaker"
        Me.txt_AsotoMaker.Size = New System.Drawing.Size(424, 23)
        Me.txt_AsotoMaker.TabIndex = 4
        Me.txt_AsotoMaker.Text = "あいうえおかきくけこさしすせそたちつてとなにぬねの"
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
        Me.ExLabel4.Location = New System.Drawing.Point(21, 333)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel4.TabIndex = 627
        Me.ExLabel4.Text = "ｱｿｰﾄﾒｰｶｰ名"
        Me.ExLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ExLabel5.Location = New System.Drawing.Point(22, 422)
        Me.ExLabel5.Name = "ExLabel5"
        Me.ExLabel5.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel5.TabIndex = 628
        Me.ExLabel5.Text = "アソート"
        Me.ExLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_UriTankaKazeiAsoto
        '
        Me.num_UriTankaKazeiAsoto.AutoColor = True
        Me.num_UriTankaKazeiAsoto.DefaultColor = System.Drawing.Color.Empty
        Me.num_UriTankaKazeiAsoto.DropDown.AllowDrop = False
        Me.num_UriTankaKazeiAsoto.Fields.IntegerPart.MinDigits = 1
        Me.num_UriTankaKazeiAsoto.FocusColor = System.Drawing.Color.Empty
        Me.num_UriTankaKazeiAsoto.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_UriTankaKazeiAsoto.HighlightText = True
        Me.num_UriTankaKazeiAsoto.IsKey = False
        Me.num_UriTankaKazeiAsoto.IsKeyEnabled = True
        Me.num_UriTankaKazeiAsoto.Location = New System.Drawing.Point(163, 422)
        Me.num_UriTankaKazeiAsoto.Name = "num_UriTankaKazeiAsoto"
        Me.num_UriTankaKazeiAsoto.PopUpCalculator.AllowPopUp = False
        Me.num_UriTankaKazeiAsoto.Size = New System.Drawing.Size(83, 23)
        Me.num_UriTankaKazeiAsoto.TabIndex = 5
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
        Me.ExLabel6.Location = New System.Drawing.Point(22, 446)
        Me.ExLabel6.Name = "ExLabel6"
        Me.ExLabel6.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel6.TabIndex = 630
        Me.ExLabel6.Text = "下げ値札"
        Me.ExLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ExLabel7.Location = New System.Drawing.Point(22, 470)
        Me.ExLabel7.Name = "ExLabel7"
        Me.ExLabel7.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel7.TabIndex = 631
        Me.ExLabel7.Text = "シール値札"
        Me.ExLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ExLabel8.Location = New System.Drawing.Point(162, 398)
        Me.ExLabel8.Name = "ExLabel8"
        Me.ExLabel8.Size = New System.Drawing.Size(84, 23)
        Me.ExLabel8.TabIndex = 632
        Me.ExLabel8.Text = "課税"
        Me.ExLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_UriTankaKazeiSeal
        '
        Me.num_UriTankaKazeiSeal.AutoColor = True
        Me.num_UriTankaKazeiSeal.DefaultColor = System.Drawing.Color.Empty
        Me.num_UriTankaKazeiSeal.DropDown.AllowDrop = False
        Me.num_UriTankaKazeiSeal.Fields.IntegerPart.MinDigits = 1
        Me.num_UriTankaKazeiSeal.FocusColor = System.Drawing.Color.Empty
        Me.num_UriTankaKazeiSeal.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_UriTankaKazeiSeal.HighlightText = True
        Me.num_UriTankaKazeiSeal.IsKey = False
        Me.num_UriTankaKazeiSeal.IsKeyEnabled = True
        Me.num_UriTankaKazeiSeal.Location = New System.Drawing.Point(163, 470)
        Me.num_UriTankaKazeiSeal.Name = "num_UriTankaKazeiSeal"
        Me.num_UriTankaKazeiSeal.PopUpCalculator.AllowPopUp = False
        Me.num_UriTankaKazeiSeal.Size = New System.Drawing.Size(83, 23)
        Me.num_UriTankaKazeiSeal.TabIndex = 7
        '
        'num_UriTankaKazeiLabel
        '
        Me.num_UriTankaKazeiLabel.AutoColor = True
        Me.num_UriTankaKazeiLabel.DefaultColor = System.Drawing.Color.Empty
        Me.num_UriTankaKazeiLabel.DropDown.AllowDrop = False
        Me.num_UriTankaKazeiLabel.Fields.IntegerPart.MinDigits = 1
        Me.num_UriTankaKazeiLabel.FocusColor = System.Drawing.Color.Empty
        Me.num_UriTankaKazeiLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_UriTankaKazeiLabel.HighlightText = True
        Me.num_UriTankaKazeiLabel.IsKey = False
        Me.num_UriTankaKazeiLabel.IsKeyEnabled = True
        Me.num_UriTankaKazeiLabel.Location = New System.Drawing.Point(163, 446)
        Me.num_UriTankaKazeiLabel.Name = "num_UriTankaKazeiLabel"
        Me.num_UriTankaKazeiLabel.PopUpCalculator.AllowPopUp = False
        Me.num_UriTankaKazeiLabel.Size = New System.Drawing.Size(83, 23)
        Me.num_UriTankaKazeiLabel.TabIndex = 6
        '
        'ExLabel9
        '
        Me.ExLabel9.AutoColor = True
        Me.ExLabel9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel9.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel9.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel9.ForeColor = System.Drawing.Color.Black
        Me.ExLabel9.IsKey = False
        Me.ExLabel9.IsKeyEnabled = False
        Me.ExLabel9.Location = New System.Drawing.Point(248, 398)
        Me.ExLabel9.Name = "ExLabel9"
        Me.ExLabel9.Size = New System.Drawing.Size(84, 23)
        Me.ExLabel9.TabIndex = 635
        Me.ExLabel9.Text = "非課税"
        Me.ExLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_UriTankaHiKazeiLabel
        '
        Me.num_UriTankaHiKazeiLabel.AutoColor = True
        Me.num_UriTankaHiKazeiLabel.DefaultColor = System.Drawing.Color.Empty
        Me.num_UriTankaHiKazeiLabel.DropDown.AllowDrop = False
        Me.num_UriTankaHiKazeiLabel.Fields.IntegerPart.MinDigits = 1
        Me.num_UriTankaHiKazeiLabel.FocusColor = System.Drawing.Color.Empty
        Me.num_UriTankaHiKazeiLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_UriTankaHiKazeiLabel.HighlightText = True
        Me.num_UriTankaHiKazeiLabel.IsKey = False
        Me.num_UriTankaHiKazeiLabel.IsKeyEnabled = True
        Me.num_UriTankaHiKazeiLabel.Location = New System.Drawing.Point(248, 446)
        Me.num_UriTankaHiKazeiLabel.Name = "num_UriTankaHiKazeiLabel"
        Me.num_UriTankaHiKazeiLabel.PopUpCalculator.AllowPopUp = False
        Me.num_UriTankaHiKazeiLabel.Size = New System.Drawing.Size(83, 23)
        Me.num_UriTankaHiKazeiLabel.TabIndex = 9
        '
        'num_UriTankaHiKazeiSeal
        '
        Me.num_UriTankaHiKazeiSeal.AutoColor = True
        Me.num_UriTankaHiKazeiSeal.DefaultColor = System.Drawing.Color.Empty
        Me.num_UriTankaHiKazeiSeal.DropDown.AllowDrop = False
        Me.num_UriTankaHiKazeiSeal.Fields.IntegerPart.MinDigits = 1
        Me.num_UriTankaHiKazeiSeal.FocusColor = System.Drawing.Color.Empty
        Me.num_UriTankaHiKazeiSeal.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_UriTankaHiKazeiSeal.HighlightText = True
        Me.num_UriTankaHiKazeiSeal.IsKey = False
        Me.num_UriTankaHiKazeiSeal.IsKeyEnabled = True
        Me.num_UriTankaHiKazeiSeal.Location = New System.Drawing.Point(248, 470)
        Me.num_UriTankaHiKazeiSeal.Name = "num_UriTankaHiKazeiSeal"
        Me.num_UriTankaHiKazeiSeal.PopUpCalculator.AllowPopUp = False
        Me.num_UriTankaHiKazeiSeal.Size = New System.Drawing.Size(83, 23)
        Me.num_UriTankaHiKazeiSeal.TabIndex = 10
        '
        'num_UriTankaHiKazeiAsoto
        '
        Me.num_UriTankaHiKazeiAsoto.AutoColor = True
        Me.num_UriTankaHiKazeiAsoto.DefaultColor = System.Drawing.Color.Empty
        Me.num_UriTankaHiKazeiAsoto.DropDown.AllowDrop = False
        Me.num_UriTankaHiKazeiAsoto.Fields.IntegerPart.MinDigits = 1
        Me.num_UriTankaHiKazeiAsoto.FocusColor = System.Drawing.Color.Empty
        Me.num_UriTankaHiKazeiAsoto.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_UriTankaHiKazeiAsoto.HighlightText = True
        Me.num_UriTankaHiKazeiAsoto.IsKey = False
        Me.num_UriTankaHiKazeiAsoto.IsKeyEnabled = True
        Me.num_UriTankaHiKazeiAsoto.Location = New System.Drawing.Point(248, 422)
        Me.num_UriTankaHiKazeiAsoto.Name = "num_UriTankaHiKazeiAsoto"
        Me.num_UriTankaHiKazeiAsoto.PopUpCalculator.AllowPopUp = False
        Me.num_UriTankaHiKazeiAsoto.Size = New System.Drawing.Size(83, 23)
        Me.num_UriTankaHiKazeiAsoto.TabIndex = 8
        '
        'ExLabel10
        '
        Me.ExLabel10.AutoColor = True
        Me.ExLabel10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel10.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel10.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel10.ForeColor = System.Drawing.Color.Black
        Me.ExLabel10.IsKey = False
        Me.ExLabel10.IsKeyEnabled = False
        Me.ExLabel10.Location = New System.Drawing.Point(163, 374)
        Me.ExLabel10.Name = "ExLabel10"
        Me.ExLabel10.Size = New System.Drawing.Size(169, 23)
        Me.ExLabel10.TabIndex = 639
        Me.ExLabel10.Text = "売単価"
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
        Me.ExLabel12.ForeColor = System.Drawing.Color.Black
        Me.ExLabel12.IsKey = False
        Me.ExLabel12.IsKeyEnabled = False
        Me.ExLabel12.Location = New System.Drawing.Point(334, 374)
        Me.ExLabel12.Name = "ExLabel12"
        Me.ExLabel12.Size = New System.Drawing.Size(169, 23)
        Me.ExLabel12.TabIndex = 648
        Me.ExLabel12.Text = "入単価"
        Me.ExLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_IriTankaHiKazeiLabel
        '
        Me.num_IriTankaHiKazeiLabel.AutoColor = True
        Me.num_IriTankaHiKazeiLabel.DefaultColor = System.Drawing.Color.Empty
        Me.num_IriTankaHiKazeiLabel.DropDown.AllowDrop = False
        Me.num_IriTankaHiKazeiLabel.Fields.IntegerPart.MinDigits = 1
        Me.num_IriTankaHiKazeiLabel.FocusColor = System.Drawing.Color.Empty
        Me.num_IriTankaHiKazeiLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_IriTankaHiKazeiLabel.HighlightText = True
        Me.num_IriTankaHiKazeiLabel.IsKey = False
        Me.num_IriTankaHiKazeiLabel.IsKeyEnabled = True
        Me.num_IriTankaHiKazeiLabel.Location = New System.Drawing.Point(419, 446)
        Me.num_IriTankaHiKazeiLabel.Name = "num_IriTankaHiKazeiLabel"
        Me.num_IriTankaHiKazeiLabel.PopUpCalculator.AllowPopUp = False
        Me.num_IriTankaHiKazeiLabel.Size = New System.Drawing.Size(83, 23)
        Me.num_IriTankaHiKazeiLabel.TabIndex = 15
        '
        'num_IriTankaHiKazeiSeal
        '
        Me.num_IriTankaHiKazeiSeal.AutoColor = True
        Me.num_IriTankaHiKazeiSeal.DefaultColor = System.Drawing.Color.Empty
        Me.num_IriTankaHiKazeiSeal.DropDown.AllowDrop = False
        Me.num_IriTankaHiKazeiSeal.Fields.IntegerPart.MinDigits = 1
        Me.num_IriTankaHiKazeiSeal.FocusColor = System.Drawing.Color.Empty
        Me.num_IriTankaHiKazeiSeal.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_IriTankaHiKazeiSeal.HighlightText = True
        Me.num_IriTankaHiKazeiSeal.IsKey = False
        Me.num_IriTankaHiKazeiSeal.IsKeyEnabled = True
        Me.num_IriTankaHiKazeiSeal.Location = New System.Drawing.Point(419, 470)
        Me.num_IriTankaHiKazeiSeal.Name = "num_IriTankaHiKazeiSeal"
        Me.num_IriTankaHiKazeiSeal.PopUpCalculator.AllowPopUp = False
        Me.num_IriTankaHiKazeiSeal.Size = New System.Drawing.Size(83, 23)
        Me.num_IriTankaHiKazeiSeal.TabIndex = 16
        '
        'num_IriTankaHiKazeiAsoto
        '
        Me.num_IriTankaHiKazeiAsoto.AutoColor = True
        Me.num_IriTankaHiKazeiAsoto.DefaultColor = System.Drawing.Color.Empty
        Me.num_IriTankaHiKazeiAsoto.DropDown.AllowDrop = False
        Me.num_IriTankaHiKazeiAsoto.Fields.IntegerPart.MinDigits = 1
        Me.num_IriTankaHiKazeiAsoto.FocusColor = System.Drawing.Color.Empty
        Me.num_IriTankaHiKazeiAsoto.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_IriTankaHiKazeiAsoto.HighlightText = True
        Me.num_IriTankaHiKazeiAsoto.IsKey = False
        Me.num_IriTankaHiKazeiAsoto.IsKeyEnabled = True
        Me.num_IriTankaHiKazeiAsoto.Location = New System.Drawing.Point(419, 422)
        Me.num_IriTankaHiKazeiAsoto.Name = "num_IriTankaHiKazeiAsoto"
        Me.num_IriTankaHiKazeiAsoto.PopUpCalculator.AllowPopUp = False
        Me.num_IriTankaHiKazeiAsoto.Size = New System.Drawing.Size(83, 23)
        Me.num_IriTankaHiKazeiAsoto.TabIndex = 14
        '
        'ExLabel13
        '
        Me.ExLabel13.AutoColor = True
        Me.ExLabel13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel13.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel13.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel13.ForeColor = System.Drawing.Color.Black
        Me.ExLabel13.IsKey = False
        Me.ExLabel13.IsKeyEnabled = False
        Me.ExLabel13.Location = New System.Drawing.Point(419, 398)
        Me.ExLabel13.Name = "ExLabel13"
        Me.ExLabel13.Size = New System.Drawing.Size(84, 23)
        Me.ExLabel13.TabIndex = 644
        Me.ExLabel13.Text = "非課税"
        Me.ExLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_IriTankaKazeiLabel
        '
        Me.num_IriTankaKazeiLabel.AutoColor = True
        Me.num_IriTankaKazeiLabel.DefaultColor = System.Drawing.Color.Empty
        Me.num_IriTankaKazeiLabel.DropDown.AllowDrop = False
        Me.num_IriTankaKazeiLabel.Fields.IntegerPart.MinDigits = 1
        Me.num_IriTankaKazeiLabel.FocusColor = System.Drawing.Color.Empty
        Me.num_IriTankaKazeiLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_IriTankaKazeiLabel.HighlightText = True
        Me.num_IriTankaKazeiLabel.IsKey = False
        Me.num_IriTankaKazeiLabel.IsKeyEnabled = True
        Me.num_IriTankaKazeiLabel.Location = New System.Drawing.Point(334, 446)
        Me.num_IriTankaKazeiLabel.Name = "num_IriTankaKazeiLabel"
        Me.num_IriTankaKazeiLabel.PopUpCalculator.AllowPopUp = False
        Me.num_IriTankaKazeiLabel.Size = New System.Drawing.Size(83, 23)
        Me.num_IriTankaKazeiLabel.TabIndex = 12
        '
        'num_IriTankaKazeiSeal
        '
        Me.num_IriTankaKazeiSeal.AutoColor = True
        Me.num_IriTankaKazeiSeal.DefaultColor = System.Drawing.Color.Empty
        Me.num_IriTankaKazeiSeal.DropDown.AllowDrop = False
        Me.num_IriTankaKazeiSeal.Fields.IntegerPart.MinDigits = 1
        Me.num_IriTankaKazeiSeal.FocusColor = System.Drawing.Color.Empty
        Me.num_IriTankaKazeiSeal.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_IriTankaKazeiSeal.HighlightText = True
        Me.num_IriTankaKazeiSeal.IsKey = False
        Me.num_IriTankaKazeiSeal.IsKeyEnabled = True
        Me.num_IriTankaKazeiSeal.Location = New System.Drawing.Point(334, 470)
        Me.num_IriTankaKazeiSeal.Name = "num_IriTankaKazeiSeal"
        Me.num_IriTankaKazeiSeal.PopUpCalculator.AllowPopUp = False
        Me.num_IriTankaKazeiSeal.Size = New System.Drawing.Size(83, 23)
        Me.num_IriTankaKazeiSeal.TabIndex = 13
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
        Me.ExLabel14.Location = New System.Drawing.Point(333, 398)
        Me.ExLabel14.Name = "ExLabel14"
        Me.ExLabel14.Size = New System.Drawing.Size(84, 23)
        Me.ExLabel14.TabIndex = 641
        Me.ExLabel14.Text = "課税"
        Me.ExLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num_IriTankaKazeiAsoto
        '
        Me.num_IriTankaKazeiAsoto.AutoColor = True
        Me.num_IriTankaKazeiAsoto.DefaultColor = System.Drawing.Color.Empty
        Me.num_IriTankaKazeiAsoto.DropDown.AllowDrop = False
        Me.num_IriTankaKazeiAsoto.Fields.IntegerPart.MinDigits = 1
        Me.num_IriTankaKazeiAsoto.FocusColor = System.Drawing.Color.Empty
        Me.num_IriTankaKazeiAsoto.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num_IriTankaKazeiAsoto.HighlightText = True
        Me.num_IriTankaKazeiAsoto.IsKey = False
        Me.num_IriTankaKazeiAsoto.IsKeyEnabled = True
        Me.num_IriTankaKazeiAsoto.Location = New System.Drawing.Point(334, 422)
        Me.num_IriTankaKazeiAsoto.Name = "num_IriTankaKazeiAsoto"
        Me.num_IriTankaKazeiAsoto.PopUpCalculator.AllowPopUp = False
        Me.num_IriTankaKazeiAsoto.Size = New System.Drawing.Size(83, 23)
        Me.num_IriTankaKazeiAsoto.TabIndex = 11
        '
        'txt_HonsyaHinmeiSento
        '
        Me.txt_HonsyaHinmeiSento.AutoColor = True
        Me.txt_HonsyaHinmeiSento.DefaultColor = System.Drawing.Color.Empty
        Me.txt_HonsyaHinmeiSento.DropDown.AllowDrop = False
        Me.txt_HonsyaHinmeiSento.FocusColor = System.Drawing.Color.Empty
        Me.txt_HonsyaHinmeiSento.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_HonsyaHinmeiSento.HighlightText = True
        Me.txt_HonsyaHinmeiSento.IsKey = False
        Me.txt_HonsyaHinmeiSento.IsKeyEnabled = True
        Me.txt_HonsyaHinmeiSento.IsZeroSupplement = False
        Me.txt_HonsyaHinmeiSento.Location = New System.Drawing.Point(731, 374)
        Me.txt_HonsyaHinmeiSento.Name = "txt_HonsyaHinmeiSento"
        Me.txt_HonsyaHinmeiSento.Size = New System.Drawing.Size(225, 23)
        Me.txt_HonsyaHinmeiSento.TabIndex = 17
        Me.txt_HonsyaHinmeiSento.Text = "12345678901234567890"
        '
        'ExLabel15
        '
        Me.ExLabel15.AutoColor = True
        Me.ExLabel15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel15.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel15.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel15.ForeColor = System.Drawing.Color.Black
        Me.ExLabel15.IsKey = False
        Me.ExLabel15.IsKeyEnabled = False
        Me.ExLabel15.Location = New System.Drawing.Point(546, 374)
        Me.ExLabel15.Name = "ExLabel15"
        Me.ExLabel15.Size = New System.Drawing.Size(183, 23)
        Me.ExLabel15.TabIndex = 650
        Me.ExLabel15.Text = "本社向け品名先頭文字"
        Me.ExLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel16
        '
        Me.ExLabel16.AutoColor = True
        Me.ExLabel16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel16.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel16.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel16.ForeColor = System.Drawing.Color.Black
        Me.ExLabel16.IsKey = False
        Me.ExLabel16.IsKeyEnabled = False
        Me.ExLabel16.Location = New System.Drawing.Point(546, 410)
        Me.ExLabel16.Name = "ExLabel16"
        Me.ExLabel16.Size = New System.Drawing.Size(183, 23)
        Me.ExLabel16.TabIndex = 651
        Me.ExLabel16.Text = "印字ファイル頭文字"
        Me.ExLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_CsvSento
        '
        Me.txt_CsvSento.AutoColor = True
        Me.txt_CsvSento.DefaultColor = System.Drawing.Color.Empty
        Me.txt_CsvSento.DropDown.AllowDrop = False
        Me.txt_CsvSento.FocusColor = System.Drawing.Color.Empty
        Me.txt_CsvSento.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_CsvSento.HighlightText = True
        Me.txt_CsvSento.IsKey = False
        Me.txt_CsvSento.IsKeyEnabled = True
        Me.txt_CsvSento.IsZeroSupplement = False
        Me.txt_CsvSento.Location = New System.Drawing.Point(730, 410)
        Me.txt_CsvSento.Name = "txt_CsvSento"
        Me.txt_CsvSento.Size = New System.Drawing.Size(47, 23)
        Me.txt_CsvSento.TabIndex = 18
        Me.txt_CsvSento.Text = "12345678901234567890"
        '
        'MSE902
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1038, 521)
        Me.Controls.Add(Me.txt_CsvSento)
        Me.Controls.Add(Me.ExLabel16)
        Me.Controls.Add(Me.txt_HonsyaHinmeiSento)
        Me.Controls.Add(Me.ExLabel15)
        Me.Controls.Add(Me.ExLabel12)
        Me.Controls.Add(Me.num_IriTankaHiKazeiLabel)
        Me.Controls.Add(Me.num_IriTankaHiKazeiSeal)
        Me.Controls.Add(Me.num_IriTankaHiKazeiAsoto)
        Me.Controls.Add(Me.ExLabel13)
        Me.Controls.Add(Me.num_IriTankaKazeiLabel)
        Me.Controls.Add(Me.num_IriTankaKazeiSeal)
        Me.Controls.Add(Me.ExLabel14)
        Me.Controls.Add(Me.num_IriTankaKazeiAsoto)
        Me.Controls.Add(Me.ExLabel10)
        Me.Controls.Add(Me.num_UriTankaHiKazeiLabel)
        Me.Controls.Add(Me.num_UriTankaHiKazeiSeal)
        Me.Controls.Add(Me.num_UriTankaHiKazeiAsoto)
        Me.Controls.Add(Me.ExLabel9)
        Me.Controls.Add(Me.num_UriTankaKazeiLabel)
        Me.Controls.Add(Me.num_UriTankaKazeiSeal)
        Me.Controls.Add(Me.ExLabel8)
        Me.Controls.Add(Me.ExLabel7)
        Me.Controls.Add(Me.ExLabel6)
        Me.Controls.Add(Me.num_UriTankaKazeiAsoto)
        Me.Controls.Add(Me.ExLabel5)
        Me.Controls.Add(Me.txt_AsotoMaker)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.txt_HonsyaCode)
        Me.Controls.Add(Me.ExLabel3)
        Me.Controls.Add(Me.txt_TEL)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.lbl_DeleteMsg)
        Me.Controls.Add(Me.btnSHcopy)
        Me.Controls.Add(Me.txt_NAME)
        Me.Controls.Add(Me.txt_CODE)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.ExLabel11)
        Me.Controls.Add(Me.lbl_EditMsg)
        Me.Controls.Add(Me.btnSearch_Tokui)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MSE902"
        Me.Text = "得意先情報登録保守"
        Me.Controls.SetChildIndex(Me.btnSearch_Tokui, 0)
        Me.Controls.SetChildIndex(Me.lbl_EditMsg, 0)
        Me.Controls.SetChildIndex(Me.ExLabel11, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.txt_CODE, 0)
        Me.Controls.SetChildIndex(Me.txt_NAME, 0)
        Me.Controls.SetChildIndex(Me.btnSHcopy, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.lbl_DeleteMsg, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.txt_TEL, 0)
        Me.Controls.SetChildIndex(Me.ExLabel3, 0)
        Me.Controls.SetChildIndex(Me.txt_HonsyaCode, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.txt_AsotoMaker, 0)
        Me.Controls.SetChildIndex(Me.ExLabel5, 0)
        Me.Controls.SetChildIndex(Me.num_UriTankaKazeiAsoto, 0)
        Me.Controls.SetChildIndex(Me.ExLabel6, 0)
        Me.Controls.SetChildIndex(Me.ExLabel7, 0)
        Me.Controls.SetChildIndex(Me.ExLabel8, 0)
        Me.Controls.SetChildIndex(Me.num_UriTankaKazeiSeal, 0)
        Me.Controls.SetChildIndex(Me.num_UriTankaKazeiLabel, 0)
        Me.Controls.SetChildIndex(Me.ExLabel9, 0)
        Me.Controls.SetChildIndex(Me.num_UriTankaHiKazeiAsoto, 0)
        Me.Controls.SetChildIndex(Me.num_UriTankaHiKazeiSeal, 0)
        Me.Controls.SetChildIndex(Me.num_UriTankaHiKazeiLabel, 0)
        Me.Controls.SetChildIndex(Me.ExLabel10, 0)
        Me.Controls.SetChildIndex(Me.num_IriTankaKazeiAsoto, 0)
        Me.Controls.SetChildIndex(Me.ExLabel14, 0)
        Me.Controls.SetChildIndex(Me.num_IriTankaKazeiSeal, 0)
        Me.Controls.SetChildIndex(Me.num_IriTankaKazeiLabel, 0)
        Me.Controls.SetChildIndex(Me.ExLabel13, 0)
        Me.Controls.SetChildIndex(Me.num_IriTankaHiKazeiAsoto, 0)
        Me.Controls.SetChildIndex(Me.num_IriTankaHiKazeiSeal, 0)
        Me.Controls.SetChildIndex(Me.num_IriTankaHiKazeiLabel, 0)
        Me.Controls.SetChildIndex(Me.ExLabel12, 0)
        Me.Controls.SetChildIndex(Me.ExLabel15, 0)
        Me.Controls.SetChildIndex(Me.txt_HonsyaHinmeiSento, 0)
        Me.Controls.SetChildIndex(Me.ExLabel16, 0)
        Me.Controls.SetChildIndex(Me.txt_CsvSento, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txt_CODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_HonsyaCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_AsotoMaker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_UriTankaKazeiAsoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_UriTankaKazeiSeal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_UriTankaKazeiLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_UriTankaHiKazeiLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_UriTankaHiKazeiSeal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_UriTankaHiKazeiAsoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_IriTankaHiKazeiLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_IriTankaHiKazeiSeal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_IriTankaHiKazeiAsoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_IriTankaKazeiLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_IriTankaKazeiSeal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_IriTankaKazeiAsoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_HonsyaHinmeiSento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_CsvSento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSearch_Tokui As CommonControl.ExSearchButton
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_EditMsg As System.Windows.Forms.Label
    Friend WithEvents ExLabel11 As CommonControl.ExLabel
    Friend WithEvents txt_CODE As CommonControl.ExText
    Friend WithEvents txt_NAME As CommonControl.ExText
    Friend WithEvents btnImgListSearch As System.Windows.Forms.ImageList
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnSHcopy As CommonControl.ExCustomButton
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents lbl_DeleteMsg As System.Windows.Forms.Label
    Friend WithEvents ExLabel2 As CommonControl.ExLabel
    Friend WithEvents txt_TEL As CommonControl.ExText
    Friend WithEvents ExLabel3 As CommonControl.ExLabel
    Friend WithEvents txt_HonsyaCode As CommonControl.ExText
    Friend WithEvents txt_AsotoMaker As CommonControl.ExText
    Friend WithEvents ExLabel4 As CommonControl.ExLabel
    Friend WithEvents ExLabel5 As CommonControl.ExLabel
    Friend WithEvents num_UriTankaKazeiAsoto As CommonControl.ExNumber
    Friend WithEvents ExLabel6 As CommonControl.ExLabel
    Friend WithEvents ExLabel7 As CommonControl.ExLabel
    Friend WithEvents ExLabel8 As CommonControl.ExLabel
    Friend WithEvents num_UriTankaKazeiSeal As CommonControl.ExNumber
    Friend WithEvents num_UriTankaKazeiLabel As CommonControl.ExNumber
    Friend WithEvents ExLabel9 As CommonControl.ExLabel
    Friend WithEvents num_UriTankaHiKazeiLabel As CommonControl.ExNumber
    Friend WithEvents num_UriTankaHiKazeiSeal As CommonControl.ExNumber
    Friend WithEvents num_UriTankaHiKazeiAsoto As CommonControl.ExNumber
    Friend WithEvents ExLabel10 As CommonControl.ExLabel
    Friend WithEvents ExLabel12 As CommonControl.ExLabel
    Friend WithEvents num_IriTankaHiKazeiLabel As CommonControl.ExNumber
    Friend WithEvents num_IriTankaHiKazeiSeal As CommonControl.ExNumber
    Friend WithEvents num_IriTankaHiKazeiAsoto As CommonControl.ExNumber
    Friend WithEvents ExLabel13 As CommonControl.ExLabel
    Friend WithEvents num_IriTankaKazeiLabel As CommonControl.ExNumber
    Friend WithEvents num_IriTankaKazeiSeal As CommonControl.ExNumber
    Friend WithEvents ExLabel14 As CommonControl.ExLabel
    Friend WithEvents num_IriTankaKazeiAsoto As CommonControl.ExNumber
    Friend WithEvents txt_HonsyaHinmeiSento As CommonControl.ExText
    Friend WithEvents ExLabel15 As CommonControl.ExLabel
    Friend WithEvents ExLabel16 As CommonControl.ExLabel
    Friend WithEvents txt_CsvSento As CommonControl.ExText
End Class
