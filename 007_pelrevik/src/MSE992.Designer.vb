<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSE992
    Inherits CommonForm.MasterForm

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
    'Windows フォーム デザイナーを使用すれば変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE992))
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.ExLabel1 = New CommonControl.ExLabel()
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.btn_DeleteRow = New CommonControl.ExCustomButton()
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_InsRow = New CommonControl.ExCustomButton()
        Me.cmb_KubunID = New CommonControl.ExComboBox()
        Me.btn_AddRow = New CommonControl.ExCustomButton()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lbl_Gide = New System.Windows.Forms.Label()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Size = New System.Drawing.Size(1016, 82)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(135, 29)
        Me.lblMenuBarTitle1.Text = "名称マスタ"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Location = New System.Drawing.Point(16, 39)
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(32, 29)
        Me.lblMenuBarTitle2.Text = "　"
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
        Me.ExLabel1.Location = New System.Drawing.Point(126, 130)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(123, 23)
        Me.ExLabel1.TabIndex = 613
        Me.ExLabel1.Text = "区分ID"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, "
        Me.spdList.AllowDragDrop = True
        Me.spdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spdList.AutoColor = True
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spdList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = False
        Me.spdList.Location = New System.Drawing.Point(126, 203)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(684, 501)
        Me.spdList.TabIndex = 612
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 2
        Me.spdSheet.RowCount = 1
        Me.spdSheet.AllowNoteEdit = True
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Value = "コード"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Value = "名称"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VisualStyles = FarPoint.Win.VisualStyles.Auto
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.spdSheet.Columns.Get(0).CellType = NumberCellType1
        Me.spdSheet.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spdSheet.Columns.Get(0).Label = "コード"
        Me.spdSheet.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(0).Width = 146.0!
        TextCellType1.MaxLength = 40
        Me.spdSheet.Columns.Get(1).CellType = TextCellType1
        Me.spdSheet.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(1).Label = "名称"
        Me.spdSheet.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(1).Width = 512.0!
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_DeleteRow
        '
        Me.btn_DeleteRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_DeleteRow.AutoColor = True
        Me.btn_DeleteRow.BackColor = System.Drawing.Color.Transparent
        Me.btn_DeleteRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_DeleteRow.DefaultColor = System.Drawing.Color.Empty
        Me.btn_DeleteRow.FlatAppearance.BorderSize = 0
        Me.btn_DeleteRow.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_DeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DeleteRow.FocusColor = System.Drawing.Color.Empty
        Me.btn_DeleteRow.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_DeleteRow.ForeColor = System.Drawing.Color.White
        Me.btn_DeleteRow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_DeleteRow.ImageKey = "行削除.png"
        Me.btn_DeleteRow.ImageList = Me.btnImgList
        Me.btn_DeleteRow.ImageOffKey = "行削除.png"
        Me.btn_DeleteRow.ImageOnKey = "行削除ON.png"
        Me.btn_DeleteRow.IsKey = False
        Me.btn_DeleteRow.IsKeyEnabled = False
        Me.btn_DeleteRow.Location = New System.Drawing.Point(837, 292)
        Me.btn_DeleteRow.Name = "btn_DeleteRow"
        Me.btn_DeleteRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_DeleteRow.Size = New System.Drawing.Size(93, 89)
        Me.btn_DeleteRow.TabIndex = 618
        Me.btn_DeleteRow.Text = "行削除(&D)"
        Me.btn_DeleteRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_DeleteRow.UseVisualStyleBackColor = False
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
        'btn_InsRow
        '
        Me.btn_InsRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_InsRow.AutoColor = True
        Me.btn_InsRow.BackColor = System.Drawing.Color.Transparent
        Me.btn_InsRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_InsRow.DefaultColor = System.Drawing.Color.Empty
        Me.btn_InsRow.FlatAppearance.BorderSize = 0
        Me.btn_InsRow.FlatAppearanceBorderColor = System.Drawing.SystemColors.Control
        Me.btn_InsRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_InsRow.FocusColor = System.Drawing.Color.Empty
        Me.btn_InsRow.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_InsRow.ForeColor = System.Drawing.Color.White
        Me.btn_InsRow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_InsRow.ImageKey = "行挿入.png"
        Me.btn_InsRow.ImageList = Me.btnImgList
        Me.btn_InsRow.ImageOffKey = "行挿入.png"
        Me.btn_InsRow.ImageOnKey = "行挿入ON.png"
        Me.btn_InsRow.IsKey = False
        Me.btn_InsRow.IsKeyEnabled = False
        Me.btn_InsRow.Location = New System.Drawing.Point(837, 203)
        Me.btn_InsRow.Name = "btn_InsRow"
        Me.btn_InsRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_InsRow.Size = New System.Drawing.Size(93, 90)
        Me.btn_InsRow.TabIndex = 617
        Me.btn_InsRow.Text = "行挿入(&I)"
        Me.btn_InsRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_InsRow.UseVisualStyleBackColor = False
        '
        'cmb_KubunID
        '
        Me.cmb_KubunID.AutoColor = True
        Me.cmb_KubunID.DefaultColor = System.Drawing.Color.Empty
        Me.cmb_KubunID.DisabledBackColor = System.Drawing.Color.Empty
        Me.cmb_KubunID.DisabledForeColor = System.Drawing.Color.Empty
        Me.cmb_KubunID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_KubunID.FocusColor = System.Drawing.Color.Empty
        Me.cmb_KubunID.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_KubunID.FormattingEnabled = True
        Me.cmb_KubunID.IsKey = False
        Me.cmb_KubunID.IsKeyEnabled = False
        Me.cmb_KubunID.Items.AddRange(New Object() {"101:ロケーション名"})
        Me.cmb_KubunID.Location = New System.Drawing.Point(249, 130)
        Me.cmb_KubunID.MaxDropDownItems = 25
        Me.cmb_KubunID.Name = "cmb_KubunID"
        Me.cmb_KubunID.Size = New System.Drawing.Size(219, 23)
        Me.cmb_KubunID.TabIndex = 619
        '
        'btn_AddRow
        '
        Me.btn_AddRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AddRow.AutoColor = True
        Me.btn_AddRow.BackColor = System.Drawing.Color.Transparent
        Me.btn_AddRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_AddRow.DefaultColor = System.Drawing.Color.Empty
        Me.btn_AddRow.FlatAppearance.BorderSize = 0
        Me.btn_AddRow.FlatAppearanceBorderColor = System.Drawing.SystemColors.Control
        Me.btn_AddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AddRow.FocusColor = System.Drawing.Color.Empty
        Me.btn_AddRow.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_AddRow.ForeColor = System.Drawing.Color.White
        Me.btn_AddRow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_AddRow.ImageKey = "行挿入.png"
        Me.btn_AddRow.ImageList = Me.btnImgList
        Me.btn_AddRow.ImageOffKey = "行挿入.png"
        Me.btn_AddRow.ImageOnKey = "行挿入ON.png"
        Me.btn_AddRow.IsKey = False
        Me.btn_AddRow.IsKeyEnabled = False
        Me.btn_AddRow.Location = New System.Drawing.Point(840, 387)
        Me.btn_AddRow.Name = "btn_AddRow"
        Me.btn_AddRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_AddRow.Size = New System.Drawing.Size(88, 89)
        Me.btn_AddRow.TabIndex = 623
        Me.btn_AddRow.TabStop = False
        Me.btn_AddRow.Text = "行追加(&A)"
        Me.btn_AddRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_AddRow.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(248, 169)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(391, 15)
        Me.lblMsg.TabIndex = 644
        Me.lblMsg.Text = "この内容は登録できません。管理者に連絡願います。"
        '
        'lbl_Gide
        '
        Me.lbl_Gide.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Gide.ForeColor = System.Drawing.Color.Red
        Me.lbl_Gide.Location = New System.Drawing.Point(753, 106)
        Me.lbl_Gide.Name = "lbl_Gide"
        Me.lbl_Gide.Size = New System.Drawing.Size(231, 78)
        Me.lbl_Gide.TabIndex = 645
        Me.lbl_Gide.Text = "納品先は、以下の通りです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0001～4999...国内（課税）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5000～8999...海外（非課税）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "本社用データ生成時に使用"
        '
        'MSE992
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.lbl_Gide)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btn_AddRow)
        Me.Controls.Add(Me.cmb_KubunID)
        Me.Controls.Add(Me.btn_DeleteRow)
        Me.Controls.Add(Me.btn_InsRow)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.spdList)
        Me.Name = "MSE992"
        Me.Text = "名称マスタ"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.btn_InsRow, 0)
        Me.Controls.SetChildIndex(Me.btn_DeleteRow, 0)
        Me.Controls.SetChildIndex(Me.cmb_KubunID, 0)
        Me.Controls.SetChildIndex(Me.btn_AddRow, 0)
        Me.Controls.SetChildIndex(Me.lblMsg, 0)
        Me.Controls.SetChildIndex(Me.lbl_Gide, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn_DeleteRow As CommonControl.ExCustomButton
    Friend WithEvents btn_InsRow As CommonControl.ExCustomButton
    Friend WithEvents cmb_KubunID As CommonControl.ExComboBox
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents btn_AddRow As CommonControl.ExCustomButton
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lbl_Gide As System.Windows.Forms.Label
End Class
