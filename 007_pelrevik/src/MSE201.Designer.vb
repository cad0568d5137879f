Partial Public Class MSE201
    Inherits CommonForm.MasterForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList48 = New System.Windows.Forms.ImageList(Me.components)
        Me.ExLabel5 = New CommonControl.ExLabel()
        Me.dte_SyoriYmdStart = New CommonControl.ExDate(Me.components)
        Me.ExLabel1 = New CommonControl.ExLabel()
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.spdPrint = New CommonControl.ExSpread()
        Me.spdPrint_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.MenuAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuAction1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAction2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuActionBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAction3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAction4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.repCtrl = New AdvanceSoftware.VBReport7.Xlsx.XlsxReport(Me.components)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dte_SyoriYmdStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdPrint_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMenuBarTitle1
        '
        Me.lblMenuBarTitle1.Text = "本社用データ生成"
        '
        'lblMenuBarTitle2
        '
        Me.lblMenuBarTitle2.Text = "　"
        '
        'ImageList
        '
        Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList48
        '
        Me.ImageList48.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList48.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageList48.TransparentColor = System.Drawing.Color.Transparent
        '
        'ExLabel5
        '
        Me.ExLabel5.AutoColor = True
        Me.ExLabel5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel5.ForeColor = System.Drawing.Color.Black
        Me.ExLabel5.Location = New System.Drawing.Point(12, 92)
        Me.ExLabel5.Name = "ExLabel5"
        Me.ExLabel5.Size = New System.Drawing.Size(110, 25)
        Me.ExLabel5.TabIndex = 100
        Me.ExLabel5.Text = "本社売上日"
        Me.ExLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dte_SyoriYmdStart
        '
        Me.dte_SyoriYmdStart.AutoColor = True
        Me.dte_SyoriYmdStart.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_SyoriYmdStart.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.dte_SyoriYmdStart.IsKey = True
        Me.dte_SyoriYmdStart.IsKeyEnabled = False
        Me.dte_SyoriYmdStart.Location = New System.Drawing.Point(122, 92)
        Me.dte_SyoriYmdStart.Name = "dte_SyoriYmdStart"
        Me.dte_SyoriYmdStart.Size = New System.Drawing.Size(130, 25)
        Me.dte_SyoriYmdStart.Spin.AllowSpin = False
        Me.dte_SyoriYmdStart.TabIndex = 0
        '
        'ExLabel1
        '
        Me.ExLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel1.ForeColor = System.Drawing.Color.Black
        Me.ExLabel1.Location = New System.Drawing.Point(270, 94)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(600, 20)
        Me.ExLabel1.TabIndex = 101
        Me.ExLabel1.Text = "選択した明細に本社売上日を付けて保存します（右クリックで一括選択）"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 20)
        Me.Label1.TabIndex = 102
        Me.Label1.Visible = False
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, "
        Me.spdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spdList.Location = New System.Drawing.Point(12, 128)
        Me.spdList.Name = "spdList"
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(1026, 558)
        Me.spdList.TabIndex = 1
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 20
        Me.spdSheet.RowCount = 0
        Me.spdSheet.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.Columns.Get(0).CellType = CheckBoxCellType1
        Me.spdSheet.Columns.Get(0).Label = "選択"
        Me.spdSheet.Columns.Get(0).Width = 40.0!
        Me.spdSheet.Columns.Get(1).Label = "発注日"
        Me.spdSheet.Columns.Get(1).Width = 90.0!
        Me.spdSheet.Columns.Get(2).Label = "データ区分"
        Me.spdSheet.Columns.Get(2).Width = 80.0!
        Me.spdSheet.Columns.Get(3).Label = "明細ファイル名"
        Me.spdSheet.Columns.Get(3).Width = 150.0!
        Me.spdSheet.Columns.Get(4).Label = "INDEX No"
        Me.spdSheet.Columns.Get(4).Width = 120.0!
        Me.spdSheet.Columns.Get(5).Label = "Ref No"
        Me.spdSheet.Columns.Get(5).Width = 80.0!
        Me.spdSheet.Columns.Get(6).Label = "INVOICE No"
        Me.spdSheet.Columns.Get(6).Width = 110.0!
        Me.spdSheet.Columns.Get(7).Label = "品番"
        Me.spdSheet.Columns.Get(7).Width = 160.0!
        Me.spdSheet.Columns.Get(8).Label = "納入先"
        Me.spdSheet.Columns.Get(8).Width = 150.0!
        Me.spdSheet.Columns.Get(9).Label = "希望納期"
        Me.spdSheet.Columns.Get(9).Width = 70.0!
        Me.spdSheet.Columns.Get(10).Label = "得意先コード"
        Me.spdSheet.Columns.Get(10).Width = 90.0!
        Me.spdSheet.Columns.Get(11).Label = "数量"
        Me.spdSheet.Columns.Get(11).Width = 70.0!
        Me.spdSheet.Columns.Get(12).Label = "課税区分"
        Me.spdSheet.Columns.Get(12).Width = 70.0!
        Me.spdSheet.Columns.Get(13).Label = "売単価"
        Me.spdSheet.Columns.Get(13).Width = 70.0!
        Me.spdSheet.Columns.Get(14).Label = "入単価"
        Me.spdSheet.Columns.Get(14).Width = 70.0!
        Me.spdSheet.Columns.Get(15).Label = "発注管理番号"
        Me.spdSheet.Columns.Get(15).Width = 100.0!
        Me.spdSheet.Columns.Get(16).Label = "発注行番号"
        Me.spdSheet.Columns.Get(16).Width = 80.0!
        Me.spdSheet.Columns.Get(17).Label = "取引区分"
        Me.spdSheet.Columns.Get(17).Width = 70.0!
        Me.spdSheet.Columns.Get(18).Label = "本社用品名"
        Me.spdSheet.Columns.Get(18).Width = 120.0!
        Me.spdSheet.Columns.Get(19).Label = "得意先名"
        Me.spdSheet.Columns.Get(19).Width = 150.0!
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spdPrint
        '
        Me.spdPrint.AccessibleDescription = "spdPrint, Sheet1, Row 0, Column 0, "
        Me.spdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.spdPrint.Location = New System.Drawing.Point(12, 460)
        Me.spdPrint.Name = "spdPrint"
        Me.spdPrint.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdPrint_Sheet1})
        Me.spdPrint.Size = New System.Drawing.Size(1026, 226)
        Me.spdPrint.TabIndex = 103
        Me.spdPrint.TabStop = False
        Me.spdPrint.Visible = False
        '
        'spdPrint_Sheet1
        '
        Me.spdPrint_Sheet1.Reset()
        Me.spdPrint_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spdPrint_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdPrint_Sheet1.ColumnCount = 19
        Me.spdPrint_Sheet1.RowCount = 0
        Me.spdPrint_Sheet1.Columns.Get(0).Label = "発注日"
        Me.spdPrint_Sheet1.Columns.Get(1).Label = "データ区分"
        Me.spdPrint_Sheet1.Columns.Get(2).Label = "明細ファイル名"
        Me.spdPrint_Sheet1.Columns.Get(3).Label = "INDEX No"
        Me.spdPrint_Sheet1.Columns.Get(4).Label = "Ref No"
        Me.spdPrint_Sheet1.Columns.Get(5).Label = "INVOICE No"
        Me.spdPrint_Sheet1.Columns.Get(6).Label = "品番"
        Me.spdPrint_Sheet1.Columns.Get(7).Label = "納入先"
        Me.spdPrint_Sheet1.Columns.Get(8).Label = "希望納期"
        Me.spdPrint_Sheet1.Columns.Get(9).Label = "得意先コード"
        Me.spdPrint_Sheet1.Columns.Get(10).Label = "数量"
        Me.spdPrint_Sheet1.Columns.Get(11).Label = "課税区分"
        Me.spdPrint_Sheet1.Columns.Get(12).Label = "売単価"
        Me.spdPrint_Sheet1.Columns.Get(13).Label = "入単価"
        Me.spdPrint_Sheet1.Columns.Get(14).Label = "発注管理番号"
        Me.spdPrint_Sheet1.Columns.Get(15).Label = "発注行番号"
        Me.spdPrint_Sheet1.Columns.Get(16).Label = "取引区分"
        Me.spdPrint_Sheet1.Columns.Get(17).Label = "本社用品名"
        Me.spdPrint_Sheet1.Columns.Get(18).Label = "得意先名"
        Me.spdPrint_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'MenuAction
        '
        Me.MenuAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAction1, Me.MenuAction2, Me.menuActionBar1, Me.MenuAction3, Me.MenuAction4})
        Me.MenuAction.Name = "MenuAction"
        Me.MenuAction.Size = New System.Drawing.Size(185, 98)
        '
        'MenuAction1
        '
        Me.MenuAction1.Name = "MenuAction1"
        Me.MenuAction1.Text = "選択中の行を選択"
        '
        'MenuAction2
        '
        Me.MenuAction2.Name = "MenuAction2"
        Me.MenuAction2.Text = "選択中の行を未選択"
        '
        'menuActionBar1
        '
        Me.menuActionBar1.Name = "menuActionBar1"
        '
        'MenuAction3
        '
        Me.MenuAction3.Name = "MenuAction3"
        Me.MenuAction3.Text = "全件 選択"
        '
        'MenuAction4
        '
        Me.MenuAction4.Name = "MenuAction4"
        Me.MenuAction4.Text = "全件 未選択"
        '
        'MSE201
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(1050, 697)
        Me.Controls.Add(Me.spdPrint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.dte_SyoriYmdStart)
        Me.Controls.Add(Me.ExLabel5)
        Me.Controls.Add(Me.spdList)
        Me.Name = "MSE201"
        Me.Text = "本社用データ生成"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel5, 0)
        Me.Controls.SetChildIndex(Me.dte_SyoriYmdStart, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.spdPrint, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dte_SyoriYmdStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdPrint_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuAction.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
