<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchTokui
    Inherits CommonForm.SearchForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchTokui))
        Me.spdList = New CommonControl.ExSpread
        Me.spdSheet = New FarPoint.Win.Spread.SheetView
        Me.cmb_TKKANA = New CommonControl.ExComboBox
        Me.txt_TKKANA = New CommonControl.ExText
        Me.ExLabel42 = New CommonControl.ExLabel
        Me.btnImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDisplay = New CommonControl.ExCustomButton
        Me.gbx_PgsBar.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_TKKANA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FuncClose
        '
        Me.FuncClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FuncClose.FlatAppearance.BorderSize = 0
        Me.FuncClose.Location = New System.Drawing.Point(679, 482)
        Me.FuncClose.TabIndex = 7
        '
        'FuncFind
        '
        Me.FuncFind.FlatAppearance.BorderSize = 0
        Me.FuncFind.Location = New System.Drawing.Point(681, -6)
        Me.FuncFind.TabIndex = 4
        '
        'FuncSelect
        '
        Me.FuncSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FuncSelect.FlatAppearance.BorderSize = 0
        Me.FuncSelect.Location = New System.Drawing.Point(582, 482)
        Me.FuncSelect.TabIndex = 6
        '
        'prb_PgsBar
        '
        Me.prb_PgsBar.Size = New System.Drawing.Size(536, 23)
        '
        'lbl_SearchMsg
        '
        Me.lbl_SearchMsg.Size = New System.Drawing.Size(185, 23)
        '
        'gbx_PgsBar
        '
        Me.gbx_PgsBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbx_PgsBar.Location = New System.Drawing.Point(12, 482)
        Me.gbx_PgsBar.Size = New System.Drawing.Size(564, 76)
        '
        'btn_Cansel
        '
        Me.btn_Cansel.Location = New System.Drawing.Point(492, 13)
        '
        'Panel2
        '
        Me.Panel2.Size = New System.Drawing.Size(780, 0)
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, "
        Me.spdList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.spdList.AutoColor = True
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = False
        Me.spdList.Location = New System.Drawing.Point(12, 78)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(757, 398)
        Me.spdList.TabIndex = 5
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 5
        Me.spdSheet.RowCount = 1
        Me.spdSheet.AllowNoteEdit = True
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Value = "コード"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Value = "名称"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Value = "アソートメーカー名"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Value = "非表示列 電話番号"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.spdSheet.ColumnHeader.Cells.Get(0, 4).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 4).Value = "非表示列　本社ｺｰﾄﾞ"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 4).VisualStyles = FarPoint.Win.VisualStyles.[On]
        TextCellType1.Static = True
        Me.spdSheet.Columns.Get(0).CellType = TextCellType1
        Me.spdSheet.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(0).Label = "コード"
        Me.spdSheet.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(0).Width = 111.0!
        TextCellType2.Multiline = True
        TextCellType2.Static = True
        Me.spdSheet.Columns.Get(1).CellType = TextCellType2
        Me.spdSheet.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(1).Label = "名称"
        Me.spdSheet.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(1).Width = 399.0!
        TextCellType3.Static = True
        Me.spdSheet.Columns.Get(2).CellType = TextCellType3
        Me.spdSheet.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(2).Label = "アソートメーカー名"
        Me.spdSheet.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(2).Width = 226.0!
        TextCellType4.Static = True
        Me.spdSheet.Columns.Get(3).CellType = TextCellType4
        Me.spdSheet.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(3).Label = "非表示列 電話番号"
        Me.spdSheet.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(3).Width = 226.0!
        TextCellType5.Static = True
        Me.spdSheet.Columns.Get(4).CellType = TextCellType5
        Me.spdSheet.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(4).Label = "非表示列　本社ｺｰﾄﾞ"
        Me.spdSheet.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(4).Width = 226.0!
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        Me.spdSheet.Rows.Get(0).Height = 25.0!
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cmb_TKKANA
        '
        Me.cmb_TKKANA.AutoColor = True
        Me.cmb_TKKANA.DefaultColor = System.Drawing.Color.Empty
        Me.cmb_TKKANA.DisabledBackColor = System.Drawing.Color.Empty
        Me.cmb_TKKANA.DisabledForeColor = System.Drawing.Color.Empty
        Me.cmb_TKKANA.FocusColor = System.Drawing.Color.Empty
        Me.cmb_TKKANA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_TKKANA.FormattingEnabled = True
        Me.cmb_TKKANA.IsKey = False
        Me.cmb_TKKANA.IsKeyEnabled = False
        Me.cmb_TKKANA.Location = New System.Drawing.Point(125, 16)
        Me.cmb_TKKANA.Name = "cmb_TKKANA"
        Me.cmb_TKKANA.Size = New System.Drawing.Size(254, 23)
        Me.cmb_TKKANA.TabIndex = 2
        '
        'txt_TKKANA
        '
        Me.txt_TKKANA.AutoColor = True
        Me.txt_TKKANA.DefaultColor = System.Drawing.Color.Empty
        Me.txt_TKKANA.DropDown.AllowDrop = False
        Me.txt_TKKANA.FocusColor = System.Drawing.Color.Empty
        Me.txt_TKKANA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_TKKANA.HighlightText = True
        Me.txt_TKKANA.IsKey = False
        Me.txt_TKKANA.IsKeyEnabled = False
        Me.txt_TKKANA.IsZeroSupplement = False
        Me.txt_TKKANA.Location = New System.Drawing.Point(379, 16)
        Me.txt_TKKANA.Name = "txt_TKKANA"
        Me.txt_TKKANA.Size = New System.Drawing.Size(216, 23)
        Me.txt_TKKANA.TabIndex = 3
        '
        'ExLabel42
        '
        Me.ExLabel42.AutoColor = True
        Me.ExLabel42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel42.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel42.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel42.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel42.IsKey = False
        Me.ExLabel42.IsKeyEnabled = False
        Me.ExLabel42.Location = New System.Drawing.Point(12, 16)
        Me.ExLabel42.Name = "ExLabel42"
        Me.ExLabel42.Size = New System.Drawing.Size(113, 23)
        Me.ExLabel42.TabIndex = 367
        Me.ExLabel42.Text = "名　称"
        Me.ExLabel42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnImgList
        '
        Me.btnImgList.ImageStream = CType(resources.GetObject("btnImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.btnImgList.Images.SetKeyName(0, "保存ON.png")
        Me.btnImgList.Images.SetKeyName(1, "印刷.png")
        Me.btnImgList.Images.SetKeyName(2, "印刷ON.png")
        Me.btnImgList.Images.SetKeyName(3, "削除.png")
        Me.btnImgList.Images.SetKeyName(4, "削除ON.png")
        Me.btnImgList.Images.SetKeyName(5, "次頁.png")
        Me.btnImgList.Images.SetKeyName(6, "次頁ON.png")
        Me.btnImgList.Images.SetKeyName(7, "取消.png")
        Me.btnImgList.Images.SetKeyName(8, "取消ON.png")
        Me.btnImgList.Images.SetKeyName(9, "終了.png")
        Me.btnImgList.Images.SetKeyName(10, "終了ON.png")
        Me.btnImgList.Images.SetKeyName(11, "前頁.png")
        Me.btnImgList.Images.SetKeyName(12, "前頁ON.png")
        Me.btnImgList.Images.SetKeyName(13, "表示.png")
        Me.btnImgList.Images.SetKeyName(14, "表示ON.png")
        Me.btnImgList.Images.SetKeyName(15, "保存.png")
        '
        'btnDisplay
        '
        Me.btnDisplay.AutoColor = True
        Me.btnDisplay.BackColor = System.Drawing.Color.Transparent
        Me.btnDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplay.DefaultColor = System.Drawing.Color.Empty
        Me.btnDisplay.FlatAppearance.BorderSize = 0
        Me.btnDisplay.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btnDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisplay.FocusColor = System.Drawing.Color.Empty
        Me.btnDisplay.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnDisplay.ForeColor = System.Drawing.Color.White
        Me.btnDisplay.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDisplay.ImageKey = "表示.png"
        Me.btnDisplay.ImageList = Me.btnImgList
        Me.btnDisplay.ImageOffKey = "表示.png"
        Me.btnDisplay.ImageOnKey = "表示ON.png"
        Me.btnDisplay.IsKey = False
        Me.btnDisplay.IsKeyEnabled = False
        Me.btnDisplay.Location = New System.Drawing.Point(350, 242)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.btnDisplay.Size = New System.Drawing.Size(80, 83)
        Me.btnDisplay.TabIndex = 646
        Me.btnDisplay.TabStop = False
        Me.btnDisplay.Text = "詳細(F5)"
        Me.btnDisplay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDisplay.UseVisualStyleBackColor = False
        Me.btnDisplay.Visible = False
        '
        'frmSearchTokui
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(780, 567)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.cmb_TKKANA)
        Me.Controls.Add(Me.txt_TKKANA)
        Me.Controls.Add(Me.ExLabel42)
        Me.Controls.Add(Me.spdList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchTokui"
        Me.ShowSplash = False
        Me.Text = "得意先検索"
        Me.Controls.SetChildIndex(Me.gbx_PgsBar, 0)
        Me.Controls.SetChildIndex(Me.FuncSelect, 0)
        Me.Controls.SetChildIndex(Me.FuncFind, 0)
        Me.Controls.SetChildIndex(Me.FuncClose, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel42, 0)
        Me.Controls.SetChildIndex(Me.txt_TKKANA, 0)
        Me.Controls.SetChildIndex(Me.cmb_TKKANA, 0)
        Me.Controls.SetChildIndex(Me.btnDisplay, 0)
        Me.gbx_PgsBar.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_TKKANA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmb_TKKANA As CommonControl.ExComboBox
    Public WithEvents txt_TKKANA As CommonControl.ExText
    Friend WithEvents ExLabel42 As CommonControl.ExLabel
    Friend WithEvents btnImgList As System.Windows.Forms.ImageList
    Friend WithEvents btnDisplay As CommonControl.ExCustomButton

End Class
