<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSE102_SELEDIT
    Inherits CommonForm.CustomForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE102_SELEDIT))
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAdd = New CommonControl.ExCustomButton()
        Me.btnImgList80 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnClose = New CommonControl.ExCustomButton()
        Me.ExLabel3 = New CommonControl.ExLabel()
        Me.ExLabel4 = New CommonControl.ExLabel()
        Me.dsp_VendorName = New CommonControl.ExLabel()
        Me.ExLabel2 = New CommonControl.ExLabel()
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
        Me.ExLabel9 = New CommonControl.ExLabel()
        Me.dsp_TorihikiKbn = New CommonControl.ExLabel()
        Me.ExLabel14 = New CommonControl.ExLabel()
        Me.dte_NokiYmd = New CommonControl.ExDate(Me.components)
        Me.pnl_AsortKbn = New CommonControl.ExPanel()
        Me.rdb2 = New CommonControl.ExRadioButton()
        Me.rdb0 = New CommonControl.ExRadioButton()
        Me.midashiAsort = New CommonControl.ExLabel()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txt_RefNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_IndexNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_VendorCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_NohinsakiCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_TokuisakiCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Datakbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dte_NokiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_AsortKbn.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Size = New System.Drawing.Size(700, 43)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(255, 29)
        Me.lblMenuBarTitle1.Text = "データ編集一括指定"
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
        Me.btnAdd.Location = New System.Drawing.Point(85, 415)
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
        Me.btnClose.Location = New System.Drawing.Point(534, 415)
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
        Me.ExLabel3.Location = New System.Drawing.Point(413, 128)
        Me.ExLabel3.Name = "ExLabel3"
        Me.ExLabel3.Size = New System.Drawing.Size(119, 23)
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
        Me.ExLabel4.Location = New System.Drawing.Point(56, 129)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(159, 23)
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
        Me.dsp_VendorName.Location = New System.Drawing.Point(313, 167)
        Me.dsp_VendorName.Name = "dsp_VendorName"
        Me.dsp_VendorName.Size = New System.Drawing.Size(338, 23)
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
        Me.ExLabel2.Location = New System.Drawing.Point(56, 273)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(159, 23)
        Me.ExLabel2.TabIndex = 175
        Me.ExLabel2.Text = "データ区分"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.txt_RefNo.Location = New System.Drawing.Point(534, 129)
        Me.txt_RefNo.Name = "txt_RefNo"
        Me.txt_RefNo.Size = New System.Drawing.Size(117, 23)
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
        Me.txt_IndexNo.Location = New System.Drawing.Point(215, 129)
        Me.txt_IndexNo.Name = "txt_IndexNo"
        Me.txt_IndexNo.Size = New System.Drawing.Size(147, 23)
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
        Me.txt_VendorCode.Location = New System.Drawing.Point(215, 167)
        Me.txt_VendorCode.Name = "txt_VendorCode"
        Me.txt_VendorCode.Size = New System.Drawing.Size(70, 23)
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
        Me.ExLabel5.Location = New System.Drawing.Point(56, 167)
        Me.ExLabel5.Name = "ExLabel5"
        Me.ExLabel5.Size = New System.Drawing.Size(159, 23)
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
        Me.btnSearch_Vendor.Location = New System.Drawing.Point(281, 163)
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
        Me.txt_NohinsakiCode.Location = New System.Drawing.Point(215, 204)
        Me.txt_NohinsakiCode.Name = "txt_NohinsakiCode"
        Me.txt_NohinsakiCode.Size = New System.Drawing.Size(70, 23)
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
        Me.ExLabel6.Location = New System.Drawing.Point(56, 204)
        Me.ExLabel6.Name = "ExLabel6"
        Me.ExLabel6.Size = New System.Drawing.Size(159, 23)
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
        Me.dsp_NohinsakiName.Location = New System.Drawing.Point(313, 204)
        Me.dsp_NohinsakiName.Name = "dsp_NohinsakiName"
        Me.dsp_NohinsakiName.Size = New System.Drawing.Size(338, 23)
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
        Me.btnSearch_Nohinsaki.Location = New System.Drawing.Point(281, 200)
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
        Me.txt_TokuisakiCode.Location = New System.Drawing.Point(215, 238)
        Me.txt_TokuisakiCode.Name = "txt_TokuisakiCode"
        Me.txt_TokuisakiCode.Size = New System.Drawing.Size(70, 23)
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
        Me.ExLabel1.Location = New System.Drawing.Point(56, 238)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(159, 23)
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
        Me.dsp_TokuisakiName.Location = New System.Drawing.Point(313, 238)
        Me.dsp_TokuisakiName.Name = "dsp_TokuisakiName"
        Me.dsp_TokuisakiName.Size = New System.Drawing.Size(338, 23)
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
        Me.btnSearch_Tokuisaki.Location = New System.Drawing.Point(281, 234)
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
        Me.txt_Datakbn.Location = New System.Drawing.Point(216, 273)
        Me.txt_Datakbn.Name = "txt_Datakbn"
        Me.txt_Datakbn.Size = New System.Drawing.Size(33, 23)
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
        Me.ExLabel7.Location = New System.Drawing.Point(253, 272)
        Me.ExLabel7.Name = "ExLabel7"
        Me.ExLabel7.Size = New System.Drawing.Size(398, 23)
        Me.ExLabel7.TabIndex = 207
        Me.ExLabel7.Text = "(0=アソート  1=下げ値札  2=シール値札）"
        Me.ExLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.ExLabel9.Location = New System.Drawing.Point(56, 64)
        Me.ExLabel9.Name = "ExLabel9"
        Me.ExLabel9.Size = New System.Drawing.Size(159, 23)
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
        Me.dsp_TorihikiKbn.Location = New System.Drawing.Point(217, 63)
        Me.dsp_TorihikiKbn.Name = "dsp_TorihikiKbn"
        Me.dsp_TorihikiKbn.Size = New System.Drawing.Size(187, 23)
        Me.dsp_TorihikiKbn.TabIndex = 211
        Me.dsp_TorihikiKbn.Text = "アソートサイズ１２"
        Me.dsp_TorihikiKbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ExLabel14.Location = New System.Drawing.Point(56, 353)
        Me.ExLabel14.Name = "ExLabel14"
        Me.ExLabel14.Size = New System.Drawing.Size(159, 23)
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
        Me.dte_NokiYmd.Location = New System.Drawing.Point(215, 352)
        Me.dte_NokiYmd.Name = "dte_NokiYmd"
        Me.dte_NokiYmd.Size = New System.Drawing.Size(170, 24)
        Me.dte_NokiYmd.Spin.AllowSpin = False
        Me.dte_NokiYmd.TabIndex = 20
        Me.dte_NokiYmd.Value = New Date(2009, 10, 15, 14, 47, 38, 0)
        '
        'pnl_AsortKbn
        '
        Me.pnl_AsortKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_AsortKbn.Controls.Add(Me.rdb2)
        Me.pnl_AsortKbn.Controls.Add(Me.rdb0)
        Me.pnl_AsortKbn.Location = New System.Drawing.Point(215, 306)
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
        Me.midashiAsort.Location = New System.Drawing.Point(56, 306)
        Me.midashiAsort.Name = "midashiAsort"
        Me.midashiAsort.Size = New System.Drawing.Size(159, 25)
        Me.midashiAsort.TabIndex = 733
        Me.midashiAsort.Text = "アソートサイズ区分"
        Me.midashiAsort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MSE102_SELEDIT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 529)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnl_AsortKbn)
        Me.Controls.Add(Me.midashiAsort)
        Me.Controls.Add(Me.dte_NokiYmd)
        Me.Controls.Add(Me.ExLabel14)
        Me.Controls.Add(Me.dsp_TorihikiKbn)
        Me.Controls.Add(Me.ExLabel9)
        Me.Controls.Add(Me.ExLabel7)
        Me.Controls.Add(Me.txt_Datakbn)
        Me.Controls.Add(Me.txt_TokuisakiCode)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.dsp_TokuisakiName)
        Me.Controls.Add(Me.btnSearch_Tokuisaki)
        Me.Controls.Add(Me.txt_NohinsakiCode)
        Me.Controls.Add(Me.ExLabel6)
        Me.Controls.Add(Me.dsp_NohinsakiName)
        Me.Controls.Add(Me.btnSearch_Nohinsaki)
        Me.Controls.Add(Me.txt_VendorCode)
        Me.Controls.Add(Me.ExLabel5)
        Me.Controls.Add(Me.txt_IndexNo)
        Me.Controls.Add(Me.txt_RefNo)
        Me.Controls.Add(Me.dsp_VendorName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.ExLabel3)
        Me.Controls.Add(Me.btnSearch_Vendor)
        Me.Name = "MSE102_SELEDIT"
        Me.ShowSplash = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ編集"
        Me.Controls.SetChildIndex(Me.btnSearch_Vendor, 0)
        Me.Controls.SetChildIndex(Me.ExLabel3, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.btnAdd, 0)
        Me.Controls.SetChildIndex(Me.btnClose, 0)
        Me.Controls.SetChildIndex(Me.dsp_VendorName, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.txt_RefNo, 0)
        Me.Controls.SetChildIndex(Me.txt_IndexNo, 0)
        Me.Controls.SetChildIndex(Me.ExLabel5, 0)
        Me.Controls.SetChildIndex(Me.txt_VendorCode, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Nohinsaki, 0)
        Me.Controls.SetChildIndex(Me.dsp_NohinsakiName, 0)
        Me.Controls.SetChildIndex(Me.ExLabel6, 0)
        Me.Controls.SetChildIndex(Me.txt_NohinsakiCode, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Tokuisaki, 0)
        Me.Controls.SetChildIndex(Me.dsp_TokuisakiName, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.txt_TokuisakiCode, 0)
        Me.Controls.SetChildIndex(Me.txt_Datakbn, 0)
        Me.Controls.SetChildIndex(Me.ExLabel7, 0)
        Me.Controls.SetChildIndex(Me.ExLabel9, 0)
        Me.Controls.SetChildIndex(Me.dsp_TorihikiKbn, 0)
        Me.Controls.SetChildIndex(Me.ExLabel14, 0)
        Me.Controls.SetChildIndex(Me.dte_NokiYmd, 0)
        Me.Controls.SetChildIndex(Me.midashiAsort, 0)
        Me.Controls.SetChildIndex(Me.pnl_AsortKbn, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txt_RefNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_IndexNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_VendorCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_NohinsakiCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_TokuisakiCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Datakbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dte_NokiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_AsortKbn.ResumeLayout(False)
        Me.pnl_AsortKbn.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents btnAdd As CommonControl.ExCustomButton
    Friend WithEvents btnClose As CommonControl.ExCustomButton
    Friend WithEvents ExLabel3 As CommonControl.ExLabel
    Friend WithEvents ExLabel4 As CommonControl.ExLabel
    Friend WithEvents dsp_VendorName As CommonControl.ExLabel
    Friend WithEvents btnImgList80 As System.Windows.Forms.ImageList
    Friend WithEvents ExLabel2 As CommonControl.ExLabel
    Friend WithEvents txt_RefNo As CommonControl.ExText
    Friend WithEvents txt_IndexNo As CommonControl.ExText
    Friend WithEvents txt_VendorCode As CommonControl.ExText
    Friend WithEvents ExLabel5 As CommonControl.ExLabel
    Friend WithEvents btnImgListSearch As System.Windows.Forms.ImageList
    Friend WithEvents btnSearch_Vendor As CommonControl.ExSearchButton
    Friend WithEvents txt_NohinsakiCode As CommonControl.ExText
    Friend WithEvents ExLabel6 As CommonControl.ExLabel
    Friend WithEvents dsp_NohinsakiName As CommonControl.ExLabel
    Friend WithEvents btnSearch_Nohinsaki As CommonControl.ExSearchButton
    Friend WithEvents txt_TokuisakiCode As CommonControl.ExText
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents dsp_TokuisakiName As CommonControl.ExLabel
    Friend WithEvents btnSearch_Tokuisaki As CommonControl.ExSearchButton
    Friend WithEvents txt_Datakbn As CommonControl.ExText
    Friend WithEvents ExLabel7 As CommonControl.ExLabel
    Friend WithEvents ExLabel9 As CommonControl.ExLabel
    Friend WithEvents dsp_TorihikiKbn As CommonControl.ExLabel
    Friend WithEvents ExLabel14 As CommonControl.ExLabel
    Friend WithEvents dte_NokiYmd As CommonControl.ExDate
    Friend WithEvents pnl_AsortKbn As CommonControl.ExPanel
    Friend WithEvents rdb2 As CommonControl.ExRadioButton
    Friend WithEvents rdb0 As CommonControl.ExRadioButton
    Friend WithEvents midashiAsort As CommonControl.ExLabel
End Class
