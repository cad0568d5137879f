<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSE993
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE993))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.btn_InsRow = New CommonControl.ExCustomButton()
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_DeleteRow = New CommonControl.ExCustomButton()
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.btn_AddRow = New CommonControl.ExCustomButton()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(200, 29)
        Me.lblMenuBarTitle1.Text = "インフォメーション"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(129, 29)
        Me.lblMenuBarTitle2.Text = "登録保守"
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
        Me.btn_InsRow.Location = New System.Drawing.Point(898, 126)
        Me.btn_InsRow.Name = "btn_InsRow"
        Me.btn_InsRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_InsRow.Size = New System.Drawing.Size(88, 89)
        Me.btn_InsRow.TabIndex = 2
        Me.btn_InsRow.TabStop = False
        Me.btn_InsRow.Text = "行挿入(&I)"
        Me.btn_InsRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_InsRow.UseVisualStyleBackColor = False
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
        'btn_DeleteRow
        '
        Me.btn_DeleteRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_DeleteRow.AutoColor = True
        Me.btn_DeleteRow.DefaultColor = System.Drawing.Color.Empty
        Me.btn_DeleteRow.FlatAppearance.BorderSize = 0
        Me.btn_DeleteRow.FlatAppearanceBorderColor = System.Drawing.SystemColors.Control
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
        Me.btn_DeleteRow.Location = New System.Drawing.Point(898, 209)
        Me.btn_DeleteRow.Name = "btn_DeleteRow"
        Me.btn_DeleteRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_DeleteRow.Size = New System.Drawing.Size(88, 90)
        Me.btn_DeleteRow.TabIndex = 3
        Me.btn_DeleteRow.TabStop = False
        Me.btn_DeleteRow.Text = "行削除(&D)"
        Me.btn_DeleteRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_DeleteRow.UseVisualStyleBackColor = True
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, "
        Me.spdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spdList.AutoColor = True
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = True
        Me.spdList.Location = New System.Drawing.Point(38, 122)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(853, 506)
        Me.spdList.TabIndex = 0
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 4
        Me.spdSheet.RowCount = 1
        Me.spdSheet.AllowNoteEdit = True
        Me.spdSheet.Cells.Get(0, 0).CellType = TextCellType1
        Me.spdSheet.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Black
        Me.spdSheet.Cells.Get(0, 0).VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.spdSheet.Cells.Get(0, 1).CellType = TextCellType2
        Me.spdSheet.Cells.Get(0, 1).ForeColor = System.Drawing.Color.Black
        Me.spdSheet.Cells.Get(0, 1).VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        TextCellType3.CharacterSet = CType(8, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType3.MaxLength = 200
        Me.spdSheet.Cells.Get(0, 2).CellType = TextCellType3
        Me.spdSheet.Cells.Get(0, 2).ForeColor = System.Drawing.Color.Black
        TextCellType4.CharacterSet = CType(8, FarPoint.Win.Spread.CellType.CharacterSet)
        Me.spdSheet.Cells.Get(0, 3).CellType = TextCellType4
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Value = "適用開始日"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.Red
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Value = "適用終了日"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.Black
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Value = "インフォメーション"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Value = "自動"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        MaskCellType1.Mask = "####/##/##"
        Me.spdSheet.Columns.Get(0).CellType = MaskCellType1
        Me.spdSheet.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(0).Label = "適用開始日"
        Me.spdSheet.Columns.Get(0).Tag = "1"
        Me.spdSheet.Columns.Get(0).Width = 130.0!
        MaskCellType2.Mask = "####/##/##"
        Me.spdSheet.Columns.Get(1).CellType = MaskCellType2
        Me.spdSheet.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(1).Label = "適用終了日"
        Me.spdSheet.Columns.Get(1).Tag = "1"
        Me.spdSheet.Columns.Get(1).Width = 130.0!
        TextCellType5.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType5.MaxLength = 200
        Me.spdSheet.Columns.Get(2).CellType = TextCellType5
        Me.spdSheet.Columns.Get(2).Label = "インフォメーション"
        Me.spdSheet.Columns.Get(2).Tag = "2"
        Me.spdSheet.Columns.Get(2).Width = 522.0!
        TextCellType6.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType6.MaxLength = 40
        Me.spdSheet.Columns.Get(3).CellType = TextCellType6
        Me.spdSheet.Columns.Get(3).Label = "自動"
        Me.spdSheet.Columns.Get(3).Tag = "2"
        Me.spdSheet.Columns.Get(3).Width = 50.0!
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        Me.spdSheet.Rows.Get(0).TabStop = True
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.btn_AddRow.Location = New System.Drawing.Point(899, 293)
        Me.btn_AddRow.Name = "btn_AddRow"
        Me.btn_AddRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_AddRow.Size = New System.Drawing.Size(88, 89)
        Me.btn_AddRow.TabIndex = 624
        Me.btn_AddRow.TabStop = False
        Me.btn_AddRow.Text = "行追加(&A)"
        Me.btn_AddRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_AddRow.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 15)
        Me.Label1.TabIndex = 625
        Me.Label1.Text = "適用開始日の降順で表示します。"
        Me.Label1.Visible = False
        '
        'SNK993
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1016, 697)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_AddRow)
        Me.Controls.Add(Me.spdList)
        Me.Controls.Add(Me.btn_DeleteRow)
        Me.Controls.Add(Me.btn_InsRow)
        Me.Name = "SNK993"
        Me.Text = "インフォメーション登録保守"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.btn_InsRow, 0)
        Me.Controls.SetChildIndex(Me.btn_DeleteRow, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.btn_AddRow, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_InsRow As CommonControl.ExCustomButton
    Friend WithEvents btn_DeleteRow As CommonControl.ExCustomButton
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents btn_AddRow As CommonControl.ExCustomButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
