<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchHacchu
    Inherits CommonForm.SearchForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchHacchu))
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.spdList = New CommonControl.ExSpread()
        Me.spdSheet = New FarPoint.Win.Spread.SheetView()
        Me.ExLabel1 = New CommonControl.ExLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dte_FromYmd = New CommonControl.ExDate(Me.components)
        Me.dte_ToYmd = New CommonControl.ExDate(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ExLabel4 = New CommonControl.ExLabel()
        Me.txt_itemC = New CommonControl.ExText()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbx_PgsBar.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dte_FromYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dte_ToYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_itemC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FuncClose
        '
        Me.FuncClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FuncClose.FlatAppearance.BorderSize = 0
        Me.FuncClose.Location = New System.Drawing.Point(688, 505)
        Me.FuncClose.TabIndex = 7
        '
        'FuncFind
        '
        Me.FuncFind.FlatAppearance.BorderSize = 0
        Me.FuncFind.Location = New System.Drawing.Point(678, 6)
        Me.FuncFind.TabIndex = 5
        '
        'FuncSelect
        '
        Me.FuncSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FuncSelect.FlatAppearance.BorderSize = 0
        Me.FuncSelect.Location = New System.Drawing.Point(596, 505)
        Me.FuncSelect.TabIndex = 6
        '
        'prb_PgsBar
        '
        Me.prb_PgsBar.Size = New System.Drawing.Size(550, 23)
        '
        'lbl_SearchMsg
        '
        Me.lbl_SearchMsg.Size = New System.Drawing.Size(185, 23)
        '
        'gbx_PgsBar
        '
        Me.gbx_PgsBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbx_PgsBar.Location = New System.Drawing.Point(12, 505)
        Me.gbx_PgsBar.Size = New System.Drawing.Size(578, 76)
        '
        'btn_Cansel
        '
        Me.btn_Cansel.Location = New System.Drawing.Point(506, 13)
        '
        'Panel2
        '
        Me.Panel2.Size = New System.Drawing.Size(802, 0)
        '
        'spdList
        '
        Me.spdList.AccessibleDescription = "spdList, Sheet1, Row 0, Column 0, 9999/99/99" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9999/99/99"
        Me.spdList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.spdList.AutoColor = True
        Me.spdList.BackColor = System.Drawing.SystemColors.Control
        Me.spdList.DefaultColor = System.Drawing.Color.Empty
        Me.spdList.EditModePermanent = True
        Me.spdList.EditModeReplace = True
        Me.spdList.FocusColor = System.Drawing.Color.Empty
        Me.spdList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdList.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.spdList.IsKey = False
        Me.spdList.IsKeyEnabled = False
        Me.spdList.Location = New System.Drawing.Point(12, 102)
        Me.spdList.Name = "spdList"
        Me.spdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spdList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spdSheet})
        Me.spdList.Size = New System.Drawing.Size(769, 389)
        Me.spdList.TabIndex = 4
        Me.spdList.TabStop = False
        '
        'spdSheet
        '
        Me.spdSheet.Reset()
        Me.spdSheet.SheetName = "Sheet1"
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spdSheet.ColumnCount = 4
        Me.spdSheet.RowCount = 10
        Me.spdSheet.AllowNoteEdit = True
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.spdSheet.Cells.Get(0, 0).CellType = TextCellType5
        Me.spdSheet.Cells.Get(0, 0).Value = "9999/99/99" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9999/99/99"
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.spdSheet.Cells.Get(0, 1).CellType = TextCellType6
        Me.spdSheet.Cells.Get(0, 1).Value = "9999/99/99" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9999/99/99"
        Me.spdSheet.Cells.Get(0, 2).Value = "1234567890123456"
        Me.spdSheet.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.spdSheet.Cells.Get(0, 3).CellType = TextCellType7
        Me.spdSheet.Cells.Get(0, 3).Value = "9999/99/99" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9999/99/99"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).Value = "発注日"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).Value = "発注管理番号"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 1).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).Value = "Index-No"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 2).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).Value = "相手先"
        Me.spdSheet.ColumnHeader.Cells.Get(0, 3).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spdSheet.ColumnHeader.Rows.Get(0).Height = 46.0!
        TextCellType8.Multiline = True
        TextCellType8.Static = True
        TextCellType8.WordWrap = True
        Me.spdSheet.Columns.Get(0).CellType = TextCellType8
        Me.spdSheet.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(0).Label = "発注日"
        Me.spdSheet.Columns.Get(0).Locked = False
        Me.spdSheet.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(0).Width = 110.0!
        TextCellType1.Multiline = True
        TextCellType1.Static = True
        TextCellType1.WordWrap = True
        Me.spdSheet.Columns.Get(1).CellType = TextCellType1
        Me.spdSheet.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(1).Label = "発注管理番号"
        Me.spdSheet.Columns.Get(1).Locked = False
        Me.spdSheet.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(1).Width = 110.0!
        TextCellType2.Multiline = True
        TextCellType2.Static = True
        TextCellType2.WordWrap = True
        Me.spdSheet.Columns.Get(2).CellType = TextCellType2
        Me.spdSheet.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spdSheet.Columns.Get(2).Label = "Index-No"
        Me.spdSheet.Columns.Get(2).Locked = False
        Me.spdSheet.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(2).Width = 146.0!
        TextCellType3.Multiline = True
        TextCellType3.Static = True
        TextCellType3.WordWrap = True
        Me.spdSheet.Columns.Get(3).CellType = TextCellType3
        Me.spdSheet.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spdSheet.Columns.Get(3).Label = "相手先"
        Me.spdSheet.Columns.Get(3).Locked = False
        Me.spdSheet.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spdSheet.Columns.Get(3).Width = 380.0!
        Me.spdSheet.RowHeader.Columns.Default.Resizable = False
        Me.spdSheet.RowHeader.Visible = False
        Me.spdSheet.Rows.Get(0).Height = 45.0!
        Me.spdSheet.Rows.Get(1).Height = 45.0!
        Me.spdSheet.Rows.Get(2).Height = 45.0!
        Me.spdSheet.Rows.Get(3).Height = 45.0!
        Me.spdSheet.Rows.Get(4).Height = 45.0!
        Me.spdSheet.Rows.Get(5).Height = 45.0!
        Me.spdSheet.Rows.Get(6).Height = 45.0!
        Me.spdSheet.Rows.Get(7).Height = 45.0!
        Me.spdSheet.Rows.Get(8).Height = 45.0!
        Me.spdSheet.Rows.Get(9).Height = 45.0!
        Me.spdSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ExLabel1
        '
        Me.ExLabel1.AutoColor = True
        Me.ExLabel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel1.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel1.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel1.ForeColor = System.Drawing.Color.Black
        Me.ExLabel1.IsKey = False
        Me.ExLabel1.IsKeyEnabled = False
        Me.ExLabel1.Location = New System.Drawing.Point(18, 19)
        Me.ExLabel1.Name = "ExLabel1"
        Me.ExLabel1.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel1.TabIndex = 150
        Me.ExLabel1.Text = "発注日範囲"
        Me.ExLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.Label2.Location = New System.Drawing.Point(326, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 22)
        Me.Label2.TabIndex = 375
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dte_FromYmd
        '
        Me.dte_FromYmd.AutoColor = True
        Me.dte_FromYmd.DefaultColor = System.Drawing.Color.Empty
        Me.dte_FromYmd.FocusColor = System.Drawing.Color.Empty
        Me.dte_FromYmd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_FromYmd.HighlightText = CType(2, GrapeCity.Win.Editors.HighlightText)
        Me.dte_FromYmd.IsKey = False
        Me.dte_FromYmd.IsKeyEnabled = False
        Me.dte_FromYmd.Location = New System.Drawing.Point(159, 18)
        Me.dte_FromYmd.Name = "dte_FromYmd"
        Me.dte_FromYmd.Size = New System.Drawing.Size(161, 23)
        Me.dte_FromYmd.Spin.AllowSpin = False
        Me.dte_FromYmd.TabIndex = 0
        Me.dte_FromYmd.Value = New Date(2009, 10, 15, 14, 47, 38, 0)
        '
        'dte_ToYmd
        '
        Me.dte_ToYmd.AutoColor = True
        Me.dte_ToYmd.DefaultColor = System.Drawing.Color.Empty
        Me.dte_ToYmd.FocusColor = System.Drawing.Color.Empty
        Me.dte_ToYmd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dte_ToYmd.HighlightText = CType(2, GrapeCity.Win.Editors.HighlightText)
        Me.dte_ToYmd.IsKey = False
        Me.dte_ToYmd.IsKeyEnabled = False
        Me.dte_ToYmd.Location = New System.Drawing.Point(356, 17)
        Me.dte_ToYmd.Name = "dte_ToYmd"
        Me.dte_ToYmd.Size = New System.Drawing.Size(161, 23)
        Me.dte_ToYmd.Spin.AllowSpin = False
        Me.dte_ToYmd.TabIndex = 1
        Me.dte_ToYmd.Value = New Date(2009, 10, 15, 14, 47, 38, 0)
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "さがすON.png")
        Me.ImageList.Images.SetKeyName(1, "さがす.png")
        '
        'ExLabel4
        '
        Me.ExLabel4.AutoColor = True
        Me.ExLabel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ExLabel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExLabel4.DefaultColor = System.Drawing.Color.Empty
        Me.ExLabel4.FocusColor = System.Drawing.Color.Empty
        Me.ExLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExLabel4.IsKey = False
        Me.ExLabel4.IsKeyEnabled = False
        Me.ExLabel4.Location = New System.Drawing.Point(18, 49)
        Me.ExLabel4.Name = "ExLabel4"
        Me.ExLabel4.Size = New System.Drawing.Size(140, 23)
        Me.ExLabel4.TabIndex = 755
        Me.ExLabel4.Text = "Index-No"
        Me.ExLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_itemC
        '
        Me.txt_itemC.AutoColor = True
        Me.txt_itemC.DefaultColor = System.Drawing.Color.Empty
        Me.txt_itemC.DropDown.AllowDrop = False
        Me.txt_itemC.FocusColor = System.Drawing.Color.Empty
        Me.txt_itemC.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_itemC.HighlightText = True
        Me.txt_itemC.IsKey = False
        Me.txt_itemC.IsKeyEnabled = False
        Me.txt_itemC.IsZeroSupplement = False
        Me.txt_itemC.Location = New System.Drawing.Point(159, 49)
        Me.txt_itemC.Name = "txt_itemC"
        Me.txt_itemC.Size = New System.Drawing.Size(161, 23)
        Me.txt_itemC.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.Label1.Location = New System.Drawing.Point(326, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(228, 22)
        Me.Label1.TabIndex = 758
        Me.Label1.Text = "左記文字が含まれるデータ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSearchHacchu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(802, 597)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dte_ToYmd)
        Me.Controls.Add(Me.dte_FromYmd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ExLabel1)
        Me.Controls.Add(Me.txt_itemC)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.spdList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchHacchu"
        Me.ShowSplash = False
        Me.Text = "発注検索"
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.txt_itemC, 0)
        Me.Controls.SetChildIndex(Me.ExLabel1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.dte_FromYmd, 0)
        Me.Controls.SetChildIndex(Me.dte_ToYmd, 0)
        Me.Controls.SetChildIndex(Me.gbx_PgsBar, 0)
        Me.Controls.SetChildIndex(Me.FuncSelect, 0)
        Me.Controls.SetChildIndex(Me.FuncFind, 0)
        Me.Controls.SetChildIndex(Me.FuncClose, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.gbx_PgsBar.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dte_FromYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dte_ToYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_itemC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spdList As CommonControl.ExSpread
    Friend WithEvents spdSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents ExLabel1 As CommonControl.ExLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dte_FromYmd As CommonControl.ExDate
    Friend WithEvents dte_ToYmd As CommonControl.ExDate
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ExLabel4 As CommonControl.ExLabel
    Friend WithEvents txt_itemC As CommonControl.ExText
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
