<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSE901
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSE901))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.btn_AddRow = New CommonControl.ExCustomButton()
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_DeleteRow = New CommonControl.ExCustomButton()
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.ExCustomButton1 = New CommonControl.ExCustomButton()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Size = New System.Drawing.Size(1050, 82)
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Size = New System.Drawing.Size(170, 29)
        Me.lblMenuBarTitle1.Text = "サイズマスター"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Size = New System.Drawing.Size(32, 29)
        Me.lblMenuBarTitle2.Text = "　"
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
        Me.btn_AddRow.Location = New System.Drawing.Point(868, 123)
        Me.btn_AddRow.Name = "btn_AddRow"
        Me.btn_AddRow.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.btn_AddRow.Size = New System.Drawing.Size(88, 89)
        Me.btn_AddRow.TabIndex = 2
        Me.btn_AddRow.TabStop = False
        Me.btn_AddRow.Text = "行挿入(&I)"
        Me.btn_AddRow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_AddRow.UseVisualStyleBackColor = False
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
        Me.btn_DeleteRow.Location = New System.Drawing.Point(868, 206)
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
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = True
        Me.spdList.Location = New System.Drawing.Point(241, 107)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(588, 527)
        Me.spdList.TabIndex = 0
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 4
        Me.spdSheet.RowCount = 20
        Me.spdSheet.AllowNoteEdit = True
        Me.spdSheet.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.[False]
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        Me.spdSheet.Cells.Get(0, 1).CellType = TextCellType1
        Me.spdSheet.Cells.Get(0, 1).Value = "12345678901234567890"
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        Me.spdSheet.Cells.Get(0, 2).CellType = TextCellType2
        Me.spdSheet.Cells.Get(0, 2).Value = "12345678901234567890"
        Me.spdSheet.Cells.Get(0, 3).VisualStyles = FarPoint.Win.VisualStyles.[False]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Value = "コード"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.[True]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Value = "アソート用サイズ名称"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VisualStyles = FarPoint.Win.VisualStyles.[True]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Value = "値札用サイズ名称"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).VisualStyles = FarPoint.Win.VisualStyles.[True]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Value = "並び順"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).VisualStyles = FarPoint.Win.VisualStyles.[True]
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.spdSheet.Columns.Get(0).CellType = NumberCellType1
        Me.spdSheet.Columns.Get(0).Label = "コード"
        Me.spdSheet.Columns.Get(0).Tag = "1"
        Me.spdSheet.Columns.Get(0).Width = 78.0!
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        TextCellType3.MaxLength = 50
        Me.spdSheet.Columns.Get(1).CellType = TextCellType3
        Me.spdSheet.Columns.Get(1).Label = "アソート用サイズ名称"
        Me.spdSheet.Columns.Get(1).Tag = "2"
        Me.spdSheet.Columns.Get(1).Width = 200.0!
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        TextCellType4.MaxLength = 50
        Me.spdSheet.Columns.Get(2).CellType = TextCellType4
        Me.spdSheet.Columns.Get(2).Label = "値札用サイズ名称"
        Me.spdSheet.Columns.Get(2).Tag = "2"
        Me.spdSheet.Columns.Get(2).Width = 200.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.spdSheet.Columns.Get(3).CellType = NumberCellType2
        Me.spdSheet.Columns.Get(3).Label = "並び順"
        Me.spdSheet.Columns.Get(3).Locked = False
        Me.spdSheet.Columns.Get(3).Tag = "1"
        Me.spdSheet.Columns.Get(3).Width = 87.0!
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        Me.spdSheet.Rows.Get(0).TabStop = True
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ExCustomButton1
        '
        Me.ExCustomButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExCustomButton1.AutoColor = True
        Me.ExCustomButton1.BackColor = System.Drawing.Color.Transparent
        Me.ExCustomButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ExCustomButton1.DefaultColor = System.Drawing.Color.Empty
        Me.ExCustomButton1.FlatAppearance.BorderSize = 0
        Me.ExCustomButton1.FlatAppearanceBorderColor = System.Drawing.SystemColors.Control
        Me.ExCustomButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExCustomButton1.FocusColor = System.Drawing.Color.Empty
        Me.ExCustomButton1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ExCustomButton1.ForeColor = System.Drawing.Color.White
        Me.ExCustomButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ExCustomButton1.ImageKey = "行挿入.png"
        Me.ExCustomButton1.ImageList = Me.btnImgList
        Me.ExCustomButton1.ImageOffKey = "行挿入.png"
        Me.ExCustomButton1.ImageOnKey = "行挿入ON.png"
        Me.ExCustomButton1.IsKey = False
        Me.ExCustomButton1.IsKeyEnabled = False
        Me.ExCustomButton1.Location = New System.Drawing.Point(868, 289)
        Me.ExCustomButton1.Name = "ExCustomButton1"
        Me.ExCustomButton1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 11)
        Me.ExCustomButton1.Size = New System.Drawing.Size(88, 89)
        Me.ExCustomButton1.TabIndex = 625
        Me.ExCustomButton1.TabStop = False
        Me.ExCustomButton1.Text = "行追加(&A)"
        Me.ExCustomButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ExCustomButton1.UseVisualStyleBackColor = False
        '
        'MSE901
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1050, 697)
        Me.Controls.Add(Me.ExCustomButton1)
        Me.Controls.Add(Me.spdList)
        Me.Controls.Add(Me.btn_DeleteRow)
        Me.Controls.Add(Me.btn_AddRow)
        Me.Name = "MSE901"
        Me.Text = "サイズマスタ"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.btn_AddRow, 0)
        Me.Controls.SetChildIndex(Me.btn_DeleteRow, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExCustomButton1, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_AddRow As CommonControl.ExCustomButton
    Friend WithEvents btn_DeleteRow As CommonControl.ExCustomButton
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents ExCustomButton1 As CommonControl.ExCustomButton

End Class
