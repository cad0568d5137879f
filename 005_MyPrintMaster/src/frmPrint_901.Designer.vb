<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint_901
    Inherits CommonForm.PrintForm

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint_901))
        Me.ExLabel1 = New CommonControl.ExLabel
        Me.ExLabel2 = New CommonControl.ExLabel
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSearch_TK1_From = New CommonControl.ExSearchButton
        Me.btnSearch_TK1_To = New CommonControl.ExSearchButton
        Me.ExLabel3 = New CommonControl.ExLabel
        Me.lbl_TKNAME1_From = New CommonControl.ExLabel
        Me.lbl_TKNAME1_To = New CommonControl.ExLabel
        Me.lbl_TKNAME2_To = New CommonControl.ExLabel
        Me.lbl_TKNAME2_From = New CommonControl.ExLabel
        Me.ExLabel7 = New CommonControl.ExLabel
        Me.ExLabel8 = New CommonControl.ExLabel
        Me.ExLabel9 = New CommonControl.ExLabel
        Me.btnSearch_TK2_From = New CommonControl.ExSearchButton
        Me.btnSearch_TK2_To = New CommonControl.ExSearchButton
        Me.lbl_TKNAME3_To = New CommonControl.ExLabel
        Me.lbl_TKNAME3_From = New CommonControl.ExLabel
        Me.ExLabel12 = New CommonControl.ExLabel
        Me.ExLabel13 = New CommonControl.ExLabel
        Me.ExLabel14 = New CommonControl.ExLabel
        Me.btnSearch_TK3_From = New CommonControl.ExSearchButton
        Me.btnSearch_TK3_To = New CommonControl.ExSearchButton
        Me.txt_From1TKCODEEDA = New CommonControl.ExText
        Me.txt_From1TKCODE = New CommonControl.ExText
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_To1TKCODEEDA = New CommonControl.ExText
        Me.txt_To1TKCODE = New CommonControl.ExText
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_From2TKCODEEDA = New CommonControl.ExText
        Me.txt_From2TKCODE = New CommonControl.ExText
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_To2TKCODEEDA = New CommonControl.ExText
        Me.txt_To2TKCODE = New CommonControl.ExText
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_From3TKCODEEDA = New CommonControl.ExText
        Me.txt_From3TKCODE = New CommonControl.ExText
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_To3TKCODEEDA = New CommonControl.ExText
        Me.txt_To3TKCODE = New CommonControl.ExText
        Me.Label6 = New System.Windows.Forms.Label
        Me.repCtrl = New AdvanceSoftware.VBReport7.Xlsx.XlsxReport(Me.components)
        Me.gbx_PgsBar.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txt_From1TKCODEEDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_From1TKCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_To1TKCODEEDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_To1TKCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_From2TKCODEEDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_From2TKCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_To2TKCODEEDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_To2TKCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_From3TKCODEEDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_From3TKCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_To3TKCODEEDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_To3TKCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbx_PgsBar
        '
        Me.gbx_PgsBar.Location = New System.Drawing.Point(12, 400)
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(164, 29)
        Me.lblMenuBarTitle1.Text = "得意先マスタ"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(100, 29)
        Me.lblMenuBarTitle2.Text = "一覧表"
        '
        'ExLabel1
        '
        Me.ExLabel1.AutoColor = True
        Me.ExLabel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel1.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel1.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel1.IsKey = False
        Me.ExLabel1.IsKeyEnabled = False
        Me.ExLabel1.Location = New System.Drawing.Point(166, 124)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(73, 25)
        Me.ExLabel1.TabIndex = 617
        Me.ExLabel1.Text = "開始"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel2
        '
        Me.ExLabel2.AutoColor = True
        Me.ExLabel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel2.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel2.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel2.IsKey = False
        Me.ExLabel2.IsKeyEnabled = False
        Me.ExLabel2.Location = New System.Drawing.Point(166, 154)
        Me.ExLabel2.Name = "ExLabel2"
        Me.ExLabel2.Size = New System.Drawing.Size(73, 24)
        Me.ExLabel2.TabIndex = 629
        Me.ExLabel2.Text = "終了"
        Me.ExLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnImgList
        '
        Me.btnImgList.ImageStream = CType(resources.GetObject("btnImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgList.Images.SetKeyName(0, "さがすON.png")
        Me.btnImgList.Images.SetKeyName(1, "さがす.png")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "汎用ボタン.png")
        Me.ImageList2.Images.SetKeyName(1, "汎用ボタンON.png")
        '
        'btnSearch_TK1_From
        '
        Me.btnSearch_TK1_From.AutoColor = True
        Me.btnSearch_TK1_From.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_TK1_From.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_TK1_From.FlatAppearance.BorderSize = 0
        Me.btnSearch_TK1_From.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_TK1_From.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_TK1_From.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_TK1_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_TK1_From.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_TK1_From.ImageKey = "さがす.png"
        Me.btnSearch_TK1_From.ImageList = Me.btnImgList
        Me.btnSearch_TK1_From.ImageOffKey = "さがす.png"
        Me.btnSearch_TK1_From.ImageOnKey = "さがすON.png"
        Me.btnSearch_TK1_From.IsKey = True
        Me.btnSearch_TK1_From.IsKeyEnabled = True
        Me.btnSearch_TK1_From.Location = New System.Drawing.Point(319, 122)
        Me.btnSearch_TK1_From.Name = "btnSearch_TK1_From"
        Me.btnSearch_TK1_From.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_TK1_From.TabIndex = 630
        Me.btnSearch_TK1_From.TabStop = False
        Me.btnSearch_TK1_From.UseVisualStyleBackColor = False
        '
        'btnSearch_TK1_To
        '
        Me.btnSearch_TK1_To.AutoColor = True
        Me.btnSearch_TK1_To.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_TK1_To.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_TK1_To.FlatAppearance.BorderSize = 0
        Me.btnSearch_TK1_To.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_TK1_To.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_TK1_To.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_TK1_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_TK1_To.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_TK1_To.ImageKey = "さがす.png"
        Me.btnSearch_TK1_To.ImageList = Me.btnImgList
        Me.btnSearch_TK1_To.ImageOffKey = "さがす.png"
        Me.btnSearch_TK1_To.ImageOnKey = "さがすON.png"
        Me.btnSearch_TK1_To.IsKey = True
        Me.btnSearch_TK1_To.IsKeyEnabled = True
        Me.btnSearch_TK1_To.Location = New System.Drawing.Point(319, 150)
        Me.btnSearch_TK1_To.Name = "btnSearch_TK1_To"
        Me.btnSearch_TK1_To.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_TK1_To.TabIndex = 631
        Me.btnSearch_TK1_To.TabStop = False
        Me.btnSearch_TK1_To.UseVisualStyleBackColor = False
        '
        'ExLabel3
        '
        Me.ExLabel3.AutoColor = True
        Me.ExLabel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel3.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel3.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel3.IsKey = False
        Me.ExLabel3.IsKeyEnabled = False
        Me.ExLabel3.Location = New System.Drawing.Point(87, 122)
        Me.ExLabel3.Name = "ExLabel3"
        Me.ExLabel3.Size = New System.Drawing.Size(77, 56)
        Me.ExLabel3.TabIndex = 632
        Me.ExLabel3.Text = "条件①"
        Me.ExLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TKNAME1_From
        '
        Me.lbl_TKNAME1_From.AutoColor = False
        Me.lbl_TKNAME1_From.BackColor = System.Drawing.Color.Gray
        Me.lbl_TKNAME1_From.DefaultColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME1_From.FocusColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME1_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TKNAME1_From.ForeColor = System.Drawing.Color.White
        Me.lbl_TKNAME1_From.IsKey = False
        Me.lbl_TKNAME1_From.IsKeyEnabled = False
        Me.lbl_TKNAME1_From.Location = New System.Drawing.Point(354, 126)
        Me.lbl_TKNAME1_From.Name = "lbl_TKNAME1_From"
        Me.lbl_TKNAME1_From.Size = New System.Drawing.Size(351, 23)
        Me.lbl_TKNAME1_From.TabIndex = 633
        Me.lbl_TKNAME1_From.Text = "あいうえおかきくけこさしすせそ"
        Me.lbl_TKNAME1_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TKNAME1_To
        '
        Me.lbl_TKNAME1_To.AutoColor = False
        Me.lbl_TKNAME1_To.BackColor = System.Drawing.Color.Gray
        Me.lbl_TKNAME1_To.DefaultColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME1_To.FocusColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME1_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TKNAME1_To.ForeColor = System.Drawing.Color.White
        Me.lbl_TKNAME1_To.IsKey = False
        Me.lbl_TKNAME1_To.IsKeyEnabled = False
        Me.lbl_TKNAME1_To.Location = New System.Drawing.Point(354, 155)
        Me.lbl_TKNAME1_To.Name = "lbl_TKNAME1_To"
        Me.lbl_TKNAME1_To.Size = New System.Drawing.Size(351, 23)
        Me.lbl_TKNAME1_To.TabIndex = 634
        Me.lbl_TKNAME1_To.Text = "あいうえおかきくけこさしすせそ"
        Me.lbl_TKNAME1_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TKNAME2_To
        '
        Me.lbl_TKNAME2_To.AutoColor = False
        Me.lbl_TKNAME2_To.BackColor = System.Drawing.Color.Gray
        Me.lbl_TKNAME2_To.DefaultColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME2_To.FocusColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME2_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TKNAME2_To.ForeColor = System.Drawing.Color.White
        Me.lbl_TKNAME2_To.IsKey = False
        Me.lbl_TKNAME2_To.IsKeyEnabled = False
        Me.lbl_TKNAME2_To.Location = New System.Drawing.Point(354, 220)
        Me.lbl_TKNAME2_To.Name = "lbl_TKNAME2_To"
        Me.lbl_TKNAME2_To.Size = New System.Drawing.Size(351, 23)
        Me.lbl_TKNAME2_To.TabIndex = 643
        Me.lbl_TKNAME2_To.Text = "あいうえおかきくけこさしすせそ"
        Me.lbl_TKNAME2_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TKNAME2_From
        '
        Me.lbl_TKNAME2_From.AutoColor = False
        Me.lbl_TKNAME2_From.BackColor = System.Drawing.Color.Gray
        Me.lbl_TKNAME2_From.DefaultColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME2_From.FocusColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME2_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TKNAME2_From.ForeColor = System.Drawing.Color.White
        Me.lbl_TKNAME2_From.IsKey = False
        Me.lbl_TKNAME2_From.IsKeyEnabled = False
        Me.lbl_TKNAME2_From.Location = New System.Drawing.Point(354, 191)
        Me.lbl_TKNAME2_From.Name = "lbl_TKNAME2_From"
        Me.lbl_TKNAME2_From.Size = New System.Drawing.Size(351, 23)
        Me.lbl_TKNAME2_From.TabIndex = 642
        Me.lbl_TKNAME2_From.Text = "あいうえおかきくけこさしすせそ"
        Me.lbl_TKNAME2_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel7
        '
        Me.ExLabel7.AutoColor = True
        Me.ExLabel7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel7.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel7.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel7.IsKey = False
        Me.ExLabel7.IsKeyEnabled = False
        Me.ExLabel7.Location = New System.Drawing.Point(87, 187)
        Me.ExLabel7.Name = "ExLabel7"
        Me.ExLabel7.Size = New System.Drawing.Size(77, 56)
        Me.ExLabel7.TabIndex = 641
        Me.ExLabel7.Text = "条件②"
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
        Me.ExLabel8.IsKey = False
        Me.ExLabel8.IsKeyEnabled = False
        Me.ExLabel8.Location = New System.Drawing.Point(166, 219)
        Me.ExLabel8.Name = "ExLabel8"
        Me.ExLabel8.Size = New System.Drawing.Size(73, 24)
        Me.ExLabel8.TabIndex = 638
        Me.ExLabel8.Text = "終了"
        Me.ExLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel9
        '
        Me.ExLabel9.AutoColor = True
        Me.ExLabel9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel9.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel9.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel9.IsKey = False
        Me.ExLabel9.IsKeyEnabled = False
        Me.ExLabel9.Location = New System.Drawing.Point(166, 189)
        Me.ExLabel9.Name = "ExLabel9"
        Me.ExLabel9.Size = New System.Drawing.Size(73, 25)
        Me.ExLabel9.TabIndex = 635
        Me.ExLabel9.Text = "開始"
        Me.ExLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearch_TK2_From
        '
        Me.btnSearch_TK2_From.AutoColor = True
        Me.btnSearch_TK2_From.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_TK2_From.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_TK2_From.FlatAppearance.BorderSize = 0
        Me.btnSearch_TK2_From.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_TK2_From.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_TK2_From.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_TK2_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_TK2_From.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_TK2_From.ImageKey = "さがす.png"
        Me.btnSearch_TK2_From.ImageList = Me.btnImgList
        Me.btnSearch_TK2_From.ImageOffKey = "さがす.png"
        Me.btnSearch_TK2_From.ImageOnKey = "さがすON.png"
        Me.btnSearch_TK2_From.IsKey = True
        Me.btnSearch_TK2_From.IsKeyEnabled = True
        Me.btnSearch_TK2_From.Location = New System.Drawing.Point(319, 187)
        Me.btnSearch_TK2_From.Name = "btnSearch_TK2_From"
        Me.btnSearch_TK2_From.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_TK2_From.TabIndex = 639
        Me.btnSearch_TK2_From.TabStop = False
        Me.btnSearch_TK2_From.UseVisualStyleBackColor = False
        '
        'btnSearch_TK2_To
        '
        Me.btnSearch_TK2_To.AutoColor = True
        Me.btnSearch_TK2_To.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_TK2_To.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_TK2_To.FlatAppearance.BorderSize = 0
        Me.btnSearch_TK2_To.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_TK2_To.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_TK2_To.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_TK2_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_TK2_To.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_TK2_To.ImageKey = "さがす.png"
        Me.btnSearch_TK2_To.ImageList = Me.btnImgList
        Me.btnSearch_TK2_To.ImageOffKey = "さがす.png"
        Me.btnSearch_TK2_To.ImageOnKey = "さがすON.png"
        Me.btnSearch_TK2_To.IsKey = True
        Me.btnSearch_TK2_To.IsKeyEnabled = True
        Me.btnSearch_TK2_To.Location = New System.Drawing.Point(319, 215)
        Me.btnSearch_TK2_To.Name = "btnSearch_TK2_To"
        Me.btnSearch_TK2_To.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_TK2_To.TabIndex = 640
        Me.btnSearch_TK2_To.TabStop = False
        Me.btnSearch_TK2_To.UseVisualStyleBackColor = False
        '
        'lbl_TKNAME3_To
        '
        Me.lbl_TKNAME3_To.AutoColor = False
        Me.lbl_TKNAME3_To.BackColor = System.Drawing.Color.Gray
        Me.lbl_TKNAME3_To.DefaultColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME3_To.FocusColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME3_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TKNAME3_To.ForeColor = System.Drawing.Color.White
        Me.lbl_TKNAME3_To.IsKey = False
        Me.lbl_TKNAME3_To.IsKeyEnabled = False
        Me.lbl_TKNAME3_To.Location = New System.Drawing.Point(354, 285)
        Me.lbl_TKNAME3_To.Name = "lbl_TKNAME3_To"
        Me.lbl_TKNAME3_To.Size = New System.Drawing.Size(351, 23)
        Me.lbl_TKNAME3_To.TabIndex = 652
        Me.lbl_TKNAME3_To.Text = "あいうえおかきくけこさしすせそ"
        Me.lbl_TKNAME3_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TKNAME3_From
        '
        Me.lbl_TKNAME3_From.AutoColor = False
        Me.lbl_TKNAME3_From.BackColor = System.Drawing.Color.Gray
        Me.lbl_TKNAME3_From.DefaultColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME3_From.FocusColor = System.Drawing.Color.Empty
        Me.lbl_TKNAME3_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TKNAME3_From.ForeColor = System.Drawing.Color.White
        Me.lbl_TKNAME3_From.IsKey = False
        Me.lbl_TKNAME3_From.IsKeyEnabled = False
        Me.lbl_TKNAME3_From.Location = New System.Drawing.Point(354, 256)
        Me.lbl_TKNAME3_From.Name = "lbl_TKNAME3_From"
        Me.lbl_TKNAME3_From.Size = New System.Drawing.Size(351, 23)
        Me.lbl_TKNAME3_From.TabIndex = 651
        Me.lbl_TKNAME3_From.Text = "あいうえおかきくけこさしすせそ"
        Me.lbl_TKNAME3_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExLabel12
        '
        Me.ExLabel12.AutoColor = True
        Me.ExLabel12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel12.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel12.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel12.IsKey = False
        Me.ExLabel12.IsKeyEnabled = False
        Me.ExLabel12.Location = New System.Drawing.Point(87, 252)
        Me.ExLabel12.Name = "ExLabel12"
        Me.ExLabel12.Size = New System.Drawing.Size(77, 56)
        Me.ExLabel12.TabIndex = 650
        Me.ExLabel12.Text = "条件③"
        Me.ExLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExLabel13
        '
        Me.ExLabel13.AutoColor = True
        Me.ExLabel13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel13.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel13.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel13.IsKey = False
        Me.ExLabel13.IsKeyEnabled = False
        Me.ExLabel13.Location = New System.Drawing.Point(166, 284)
        Me.ExLabel13.Name = "ExLabel13"
        Me.ExLabel13.Size = New System.Drawing.Size(73, 24)
        Me.ExLabel13.TabIndex = 647
        Me.ExLabel13.Text = "終了"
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
        Me.ExLabel14.IsKey = False
        Me.ExLabel14.IsKeyEnabled = False
        Me.ExLabel14.Location = New System.Drawing.Point(166, 254)
        Me.ExLabel14.Name = "ExLabel14"
        Me.ExLabel14.Size = New System.Drawing.Size(73, 25)
        Me.ExLabel14.TabIndex = 644
        Me.ExLabel14.Text = "開始"
        Me.ExLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearch_TK3_From
        '
        Me.btnSearch_TK3_From.AutoColor = True
        Me.btnSearch_TK3_From.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_TK3_From.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_TK3_From.FlatAppearance.BorderSize = 0
        Me.btnSearch_TK3_From.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_TK3_From.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_TK3_From.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_TK3_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_TK3_From.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_TK3_From.ImageKey = "さがす.png"
        Me.btnSearch_TK3_From.ImageList = Me.btnImgList
        Me.btnSearch_TK3_From.ImageOffKey = "さがす.png"
        Me.btnSearch_TK3_From.ImageOnKey = "さがすON.png"
        Me.btnSearch_TK3_From.IsKey = True
        Me.btnSearch_TK3_From.IsKeyEnabled = True
        Me.btnSearch_TK3_From.Location = New System.Drawing.Point(319, 252)
        Me.btnSearch_TK3_From.Name = "btnSearch_TK3_From"
        Me.btnSearch_TK3_From.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_TK3_From.TabIndex = 648
        Me.btnSearch_TK3_From.TabStop = False
        Me.btnSearch_TK3_From.UseVisualStyleBackColor = False
        '
        'btnSearch_TK3_To
        '
        Me.btnSearch_TK3_To.AutoColor = True
        Me.btnSearch_TK3_To.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch_TK3_To.DefaultColor = System.Drawing.Color.Empty
        Me.btnSearch_TK3_To.FlatAppearance.BorderSize = 0
        Me.btnSearch_TK3_To.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnSearch_TK3_To.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch_TK3_To.FocusColor = System.Drawing.Color.Empty
        Me.btnSearch_TK3_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch_TK3_To.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_TK3_To.ImageKey = "さがす.png"
        Me.btnSearch_TK3_To.ImageList = Me.btnImgList
        Me.btnSearch_TK3_To.ImageOffKey = "さがす.png"
        Me.btnSearch_TK3_To.ImageOnKey = "さがすON.png"
        Me.btnSearch_TK3_To.IsKey = True
        Me.btnSearch_TK3_To.IsKeyEnabled = True
        Me.btnSearch_TK3_To.Location = New System.Drawing.Point(319, 280)
        Me.btnSearch_TK3_To.Name = "btnSearch_TK3_To"
        Me.btnSearch_TK3_To.Size = New System.Drawing.Size(32, 29)
        Me.btnSearch_TK3_To.TabIndex = 649
        Me.btnSearch_TK3_To.TabStop = False
        Me.btnSearch_TK3_To.UseVisualStyleBackColor = False
        '
        'txt_From1TKCODEEDA
        '
        Me.txt_From1TKCODEEDA.AutoColor = True
        Me.txt_From1TKCODEEDA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_From1TKCODEEDA.DropDown.AllowDrop = False
        Me.txt_From1TKCODEEDA.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_From1TKCODEEDA.FocusColor = System.Drawing.Color.Empty
        Me.txt_From1TKCODEEDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_From1TKCODEEDA.HighlightText = True
        Me.txt_From1TKCODEEDA.IsKey = False
        Me.txt_From1TKCODEEDA.IsKeyEnabled = False
        Me.txt_From1TKCODEEDA.IsZeroSupplement = False
        Me.txt_From1TKCODEEDA.Location = New System.Drawing.Point(298, 124)
        Me.txt_From1TKCODEEDA.Name = "txt_From1TKCODEEDA"
        Me.txt_From1TKCODEEDA.Size = New System.Drawing.Size(23, 24)
        Me.txt_From1TKCODEEDA.TabIndex = 753
        Me.txt_From1TKCODEEDA.Text = "99"
        '
        'txt_From1TKCODE
        '
        Me.txt_From1TKCODE.AutoColor = True
        Me.txt_From1TKCODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_From1TKCODE.DropDown.AllowDrop = False
        Me.txt_From1TKCODE.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_From1TKCODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_From1TKCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_From1TKCODE.HighlightText = True
        Me.txt_From1TKCODE.IsKey = False
        Me.txt_From1TKCODE.IsKeyEnabled = False
        Me.txt_From1TKCODE.IsZeroSupplement = False
        Me.txt_From1TKCODE.Location = New System.Drawing.Point(242, 124)
        Me.txt_From1TKCODE.Name = "txt_From1TKCODE"
        Me.txt_From1TKCODE.Size = New System.Drawing.Size(40, 24)
        Me.txt_From1TKCODE.TabIndex = 752
        Me.txt_From1TKCODE.Text = "999"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(279, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 754
        Me.Label2.Text = "－"
        '
        'txt_To1TKCODEEDA
        '
        Me.txt_To1TKCODEEDA.AutoColor = True
        Me.txt_To1TKCODEEDA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_To1TKCODEEDA.DropDown.AllowDrop = False
        Me.txt_To1TKCODEEDA.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_To1TKCODEEDA.FocusColor = System.Drawing.Color.Empty
        Me.txt_To1TKCODEEDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_To1TKCODEEDA.HighlightText = True
        Me.txt_To1TKCODEEDA.IsKey = False
        Me.txt_To1TKCODEEDA.IsKeyEnabled = False
        Me.txt_To1TKCODEEDA.IsZeroSupplement = False
        Me.txt_To1TKCODEEDA.Location = New System.Drawing.Point(298, 154)
        Me.txt_To1TKCODEEDA.Name = "txt_To1TKCODEEDA"
        Me.txt_To1TKCODEEDA.Size = New System.Drawing.Size(23, 24)
        Me.txt_To1TKCODEEDA.TabIndex = 756
        Me.txt_To1TKCODEEDA.Text = "99"
        '
        'txt_To1TKCODE
        '
        Me.txt_To1TKCODE.AutoColor = True
        Me.txt_To1TKCODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_To1TKCODE.DropDown.AllowDrop = False
        Me.txt_To1TKCODE.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_To1TKCODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_To1TKCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_To1TKCODE.HighlightText = True
        Me.txt_To1TKCODE.IsKey = False
        Me.txt_To1TKCODE.IsKeyEnabled = False
        Me.txt_To1TKCODE.IsZeroSupplement = False
        Me.txt_To1TKCODE.Location = New System.Drawing.Point(242, 154)
        Me.txt_To1TKCODE.Name = "txt_To1TKCODE"
        Me.txt_To1TKCODE.Size = New System.Drawing.Size(40, 24)
        Me.txt_To1TKCODE.TabIndex = 755
        Me.txt_To1TKCODE.Text = "999"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(279, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 15)
        Me.Label1.TabIndex = 757
        Me.Label1.Text = "－"
        '
        'txt_From2TKCODEEDA
        '
        Me.txt_From2TKCODEEDA.AutoColor = True
        Me.txt_From2TKCODEEDA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_From2TKCODEEDA.DropDown.AllowDrop = False
        Me.txt_From2TKCODEEDA.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_From2TKCODEEDA.FocusColor = System.Drawing.Color.Empty
        Me.txt_From2TKCODEEDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_From2TKCODEEDA.HighlightText = True
        Me.txt_From2TKCODEEDA.IsKey = False
        Me.txt_From2TKCODEEDA.IsKeyEnabled = False
        Me.txt_From2TKCODEEDA.IsZeroSupplement = False
        Me.txt_From2TKCODEEDA.Location = New System.Drawing.Point(298, 189)
        Me.txt_From2TKCODEEDA.Name = "txt_From2TKCODEEDA"
        Me.txt_From2TKCODEEDA.Size = New System.Drawing.Size(23, 24)
        Me.txt_From2TKCODEEDA.TabIndex = 759
        Me.txt_From2TKCODEEDA.Text = "99"
        '
        'txt_From2TKCODE
        '
        Me.txt_From2TKCODE.AutoColor = True
        Me.txt_From2TKCODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_From2TKCODE.DropDown.AllowDrop = False
        Me.txt_From2TKCODE.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_From2TKCODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_From2TKCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_From2TKCODE.HighlightText = True
        Me.txt_From2TKCODE.IsKey = False
        Me.txt_From2TKCODE.IsKeyEnabled = False
        Me.txt_From2TKCODE.IsZeroSupplement = False
        Me.txt_From2TKCODE.Location = New System.Drawing.Point(242, 189)
        Me.txt_From2TKCODE.Name = "txt_From2TKCODE"
        Me.txt_From2TKCODE.Size = New System.Drawing.Size(40, 24)
        Me.txt_From2TKCODE.TabIndex = 758
        Me.txt_From2TKCODE.Text = "999"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(279, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 15)
        Me.Label3.TabIndex = 760
        Me.Label3.Text = "－"
        '
        'txt_To2TKCODEEDA
        '
        Me.txt_To2TKCODEEDA.AutoColor = True
        Me.txt_To2TKCODEEDA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_To2TKCODEEDA.DropDown.AllowDrop = False
        Me.txt_To2TKCODEEDA.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_To2TKCODEEDA.FocusColor = System.Drawing.Color.Empty
        Me.txt_To2TKCODEEDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_To2TKCODEEDA.HighlightText = True
        Me.txt_To2TKCODEEDA.IsKey = False
        Me.txt_To2TKCODEEDA.IsKeyEnabled = False
        Me.txt_To2TKCODEEDA.IsZeroSupplement = False
        Me.txt_To2TKCODEEDA.Location = New System.Drawing.Point(298, 217)
        Me.txt_To2TKCODEEDA.Name = "txt_To2TKCODEEDA"
        Me.txt_To2TKCODEEDA.Size = New System.Drawing.Size(23, 24)
        Me.txt_To2TKCODEEDA.TabIndex = 762
        Me.txt_To2TKCODEEDA.Text = "99"
        '
        'txt_To2TKCODE
        '
        Me.txt_To2TKCODE.AutoColor = True
        Me.txt_To2TKCODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_To2TKCODE.DropDown.AllowDrop = False
        Me.txt_To2TKCODE.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_To2TKCODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_To2TKCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_To2TKCODE.HighlightText = True
        Me.txt_To2TKCODE.IsKey = False
        Me.txt_To2TKCODE.IsKeyEnabled = False
        Me.txt_To2TKCODE.IsZeroSupplement = False
        Me.txt_To2TKCODE.Location = New System.Drawing.Point(242, 217)
        Me.txt_To2TKCODE.Name = "txt_To2TKCODE"
        Me.txt_To2TKCODE.Size = New System.Drawing.Size(40, 24)
        Me.txt_To2TKCODE.TabIndex = 761
        Me.txt_To2TKCODE.Text = "999"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(279, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 15)
        Me.Label4.TabIndex = 763
        Me.Label4.Text = "－"
        '
        'txt_From3TKCODEEDA
        '
        Me.txt_From3TKCODEEDA.AutoColor = True
        Me.txt_From3TKCODEEDA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_From3TKCODEEDA.DropDown.AllowDrop = False
        Me.txt_From3TKCODEEDA.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_From3TKCODEEDA.FocusColor = System.Drawing.Color.Empty
        Me.txt_From3TKCODEEDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_From3TKCODEEDA.HighlightText = True
        Me.txt_From3TKCODEEDA.IsKey = False
        Me.txt_From3TKCODEEDA.IsKeyEnabled = False
        Me.txt_From3TKCODEEDA.IsZeroSupplement = False
        Me.txt_From3TKCODEEDA.Location = New System.Drawing.Point(298, 252)
        Me.txt_From3TKCODEEDA.Name = "txt_From3TKCODEEDA"
        Me.txt_From3TKCODEEDA.Size = New System.Drawing.Size(23, 24)
        Me.txt_From3TKCODEEDA.TabIndex = 765
        Me.txt_From3TKCODEEDA.Text = "99"
        '
        'txt_From3TKCODE
        '
        Me.txt_From3TKCODE.AutoColor = True
        Me.txt_From3TKCODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_From3TKCODE.DropDown.AllowDrop = False
        Me.txt_From3TKCODE.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_From3TKCODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_From3TKCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_From3TKCODE.HighlightText = True
        Me.txt_From3TKCODE.IsKey = False
        Me.txt_From3TKCODE.IsKeyEnabled = False
        Me.txt_From3TKCODE.IsZeroSupplement = False
        Me.txt_From3TKCODE.Location = New System.Drawing.Point(242, 252)
        Me.txt_From3TKCODE.Name = "txt_From3TKCODE"
        Me.txt_From3TKCODE.Size = New System.Drawing.Size(40, 24)
        Me.txt_From3TKCODE.TabIndex = 764
        Me.txt_From3TKCODE.Text = "999"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(279, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 15)
        Me.Label5.TabIndex = 766
        Me.Label5.Text = "－"
        '
        'txt_To3TKCODEEDA
        '
        Me.txt_To3TKCODEEDA.AutoColor = True
        Me.txt_To3TKCODEEDA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_To3TKCODEEDA.DropDown.AllowDrop = False
        Me.txt_To3TKCODEEDA.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_To3TKCODEEDA.FocusColor = System.Drawing.Color.Empty
        Me.txt_To3TKCODEEDA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_To3TKCODEEDA.HighlightText = True
        Me.txt_To3TKCODEEDA.IsKey = False
        Me.txt_To3TKCODEEDA.IsKeyEnabled = False
        Me.txt_To3TKCODEEDA.IsZeroSupplement = False
        Me.txt_To3TKCODEEDA.Location = New System.Drawing.Point(298, 282)
        Me.txt_To3TKCODEEDA.Name = "txt_To3TKCODEEDA"
        Me.txt_To3TKCODEEDA.Size = New System.Drawing.Size(23, 24)
        Me.txt_To3TKCODEEDA.TabIndex = 768
        Me.txt_To3TKCODEEDA.Text = "99"
        '
        'txt_To3TKCODE
        '
        Me.txt_To3TKCODE.AutoColor = True
        Me.txt_To3TKCODE.DefaultColor = System.Drawing.Color.Empty
        Me.txt_To3TKCODE.DropDown.AllowDrop = False
        Me.txt_To3TKCODE.EditMode = GrapeCity.Win.Editors.EditMode.Overwrite
        Me.txt_To3TKCODE.FocusColor = System.Drawing.Color.Empty
        Me.txt_To3TKCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_To3TKCODE.HighlightText = True
        Me.txt_To3TKCODE.IsKey = False
        Me.txt_To3TKCODE.IsKeyEnabled = False
        Me.txt_To3TKCODE.IsZeroSupplement = False
        Me.txt_To3TKCODE.Location = New System.Drawing.Point(242, 282)
        Me.txt_To3TKCODE.Name = "txt_To3TKCODE"
        Me.txt_To3TKCODE.Size = New System.Drawing.Size(40, 24)
        Me.txt_To3TKCODE.TabIndex = 767
        Me.txt_To3TKCODE.Text = "999"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(279, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 15)
        Me.Label6.TabIndex = 769
        Me.Label6.Text = "－"
        '
        'frmPrint_901
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(892, 486)
        Me.Controls.Add(Me.txt_To3TKCODEEDA)
        Me.Controls.Add(Me.txt_To3TKCODE)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_From3TKCODEEDA)
        Me.Controls.Add(Me.txt_From3TKCODE)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_To2TKCODEEDA)
        Me.Controls.Add(Me.txt_To2TKCODE)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_From2TKCODEEDA)
        Me.Controls.Add(Me.txt_From2TKCODE)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_To1TKCODEEDA)
        Me.Controls.Add(Me.txt_To1TKCODE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_From1TKCODEEDA)
        Me.Controls.Add(Me.txt_From1TKCODE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_TKNAME3_To)
        Me.Controls.Add(Me.lbl_TKNAME3_From)
        Me.Controls.Add(Me.ExLabel12)
        Me.Controls.Add(Me.ExLabel13)
        Me.Controls.Add(Me.ExLabel14)
        Me.Controls.Add(Me.btnSearch_TK3_From)
        Me.Controls.Add(Me.btnSearch_TK3_To)
        Me.Controls.Add(Me.lbl_TKNAME2_To)
        Me.Controls.Add(Me.lbl_TKNAME2_From)
        Me.Controls.Add(Me.ExLabel7)
        Me.Controls.Add(Me.ExLabel8)
        Me.Controls.Add(Me.ExLabel9)
        Me.Controls.Add(Me.btnSearch_TK2_From)
        Me.Controls.Add(Me.btnSearch_TK2_To)
        Me.Controls.Add(Me.lbl_TKNAME1_To)
        Me.Controls.Add(Me.lbl_TKNAME1_From)
        Me.Controls.Add(Me.ExLabel3)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.btnSearch_TK1_From)
        Me.Controls.Add(Me.btnSearch_TK1_To)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(900, 34)
        Me.Name = "frmPrint_901"
        Me.Text = "得意先マスタ一覧表"
        Me.Controls.SetChildIndex(Me.btnSearch_TK1_To, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_TK1_From, 0)
        Me.Controls.SetChildIndex(Me.gbx_PgsBar, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.ExLabel3, 0)
        Me.Controls.SetChildIndex(Me.lbl_TKNAME1_From, 0)
        Me.Controls.SetChildIndex(Me.lbl_TKNAME1_To, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_TK2_To, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_TK2_From, 0)
        Me.Controls.SetChildIndex(Me.ExLabel9, 0)
        Me.Controls.SetChildIndex(Me.ExLabel8, 0)
        Me.Controls.SetChildIndex(Me.ExLabel7, 0)
        Me.Controls.SetChildIndex(Me.lbl_TKNAME2_From, 0)
        Me.Controls.SetChildIndex(Me.lbl_TKNAME2_To, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_TK3_To, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_TK3_From, 0)
        Me.Controls.SetChildIndex(Me.ExLabel14, 0)
        Me.Controls.SetChildIndex(Me.ExLabel13, 0)
        Me.Controls.SetChildIndex(Me.ExLabel12, 0)
        Me.Controls.SetChildIndex(Me.lbl_TKNAME3_From, 0)
        Me.Controls.SetChildIndex(Me.lbl_TKNAME3_To, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txt_From1TKCODE, 0)
        Me.Controls.SetChildIndex(Me.txt_From1TKCODEEDA, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.txt_To1TKCODE, 0)
        Me.Controls.SetChildIndex(Me.txt_To1TKCODEEDA, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txt_From2TKCODE, 0)
        Me.Controls.SetChildIndex(Me.txt_From2TKCODEEDA, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.txt_To2TKCODE, 0)
        Me.Controls.SetChildIndex(Me.txt_To2TKCODEEDA, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.txt_From3TKCODE, 0)
        Me.Controls.SetChildIndex(Me.txt_From3TKCODEEDA, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txt_To3TKCODE, 0)
        Me.Controls.SetChildIndex(Me.txt_To3TKCODEEDA, 0)
        Me.gbx_PgsBar.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txt_From1TKCODEEDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_From1TKCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_To1TKCODEEDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_To1TKCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_From2TKCODEEDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_From2TKCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_To2TKCODEEDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_To2TKCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_From3TKCODEEDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_From3TKCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_To3TKCODEEDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_To3TKCODE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents ExLabel2 As CommonControl.ExLabel
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnSearch_TK1_From As CommonControl.ExSearchButton
    Friend WithEvents btnSearch_TK1_To As CommonControl.ExSearchButton
    Friend WithEvents ExLabel3 As CommonControl.ExLabel
    Friend WithEvents lbl_TKNAME1_From As CommonControl.ExLabel
    Friend WithEvents lbl_TKNAME1_To As CommonControl.ExLabel
    Friend WithEvents lbl_TKNAME2_To As CommonControl.ExLabel
    Friend WithEvents lbl_TKNAME2_From As CommonControl.ExLabel
    Friend WithEvents ExLabel7 As CommonControl.ExLabel
    Friend WithEvents ExLabel8 As CommonControl.ExLabel
    Friend WithEvents ExLabel9 As CommonControl.ExLabel
    Friend WithEvents btnSearch_TK2_From As CommonControl.ExSearchButton
    Friend WithEvents btnSearch_TK2_To As CommonControl.ExSearchButton
    Friend WithEvents lbl_TKNAME3_To As CommonControl.ExLabel
    Friend WithEvents lbl_TKNAME3_From As CommonControl.ExLabel
    Friend WithEvents ExLabel12 As CommonControl.ExLabel
    Friend WithEvents ExLabel13 As CommonControl.ExLabel
    Friend WithEvents ExLabel14 As CommonControl.ExLabel
    Friend WithEvents btnSearch_TK3_From As CommonControl.ExSearchButton
    Friend WithEvents btnSearch_TK3_To As CommonControl.ExSearchButton
    Friend WithEvents txt_From1TKCODEEDA As CommonControl.ExText
    Friend WithEvents txt_From1TKCODE As CommonControl.ExText
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_To1TKCODEEDA As CommonControl.ExText
    Friend WithEvents txt_To1TKCODE As CommonControl.ExText
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_From2TKCODEEDA As CommonControl.ExText
    Friend WithEvents txt_From2TKCODE As CommonControl.ExText
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_To2TKCODEEDA As CommonControl.ExText
    Friend WithEvents txt_To2TKCODE As CommonControl.ExText
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_From3TKCODEEDA As CommonControl.ExText
    Friend WithEvents txt_From3TKCODE As CommonControl.ExText
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_To3TKCODEEDA As CommonControl.ExText
    Friend WithEvents txt_To3TKCODE As CommonControl.ExText
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents repCtrl As AdvanceSoftware.VBReport7.Xlsx.XlsxReport
End Class
