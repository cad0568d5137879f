<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchSyain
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
        Dim FpSpread1_Sheet2_TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim FpSpread1_Sheet2_TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchSyain))
        Me.spd_Ichiran = New CommonControl.ExSpread
        Me.spd_Ichiran_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.gbx_PgsBar.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spd_Ichiran, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spd_Ichiran_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FuncClose
        '
        Me.FuncClose.Anchor = CType((Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), Windows.Forms.AnchorStyles)
        Me.FuncClose.FlatAppearance.BorderSize = 0
        Me.FuncClose.Location = New System.Drawing.Point(498, 503)
        '
        'FuncFind
        '
        Me.FuncFind.FlatAppearance.BorderSize = 0
        Me.FuncFind.Location = New System.Drawing.Point(498, 6)
        '
        'FuncSelect
        '
        Me.FuncSelect.Anchor = CType((Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), Windows.Forms.AnchorStyles)
        Me.FuncSelect.FlatAppearance.BorderSize = 0
        Me.FuncSelect.Location = New System.Drawing.Point(396, 503)
        '
        'prb_PgsBar
        '
        Me.prb_PgsBar.Size = New System.Drawing.Size(350, 23)
        '
        'lbl_SearchMsg
        '
        Me.lbl_SearchMsg.Size = New System.Drawing.Size(248, 23)
        '
        'gbx_PgsBar
        '
        Me.gbx_PgsBar.Anchor = CType((Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), Windows.Forms.AnchorStyles)
        Me.gbx_PgsBar.Location = New System.Drawing.Point(12, 506)
        Me.gbx_PgsBar.Size = New System.Drawing.Size(378, 76)
        '
        'btn_Cansel
        '
        Me.btn_Cansel.Location = New System.Drawing.Point(306, 15)
        '
        'Panel2
        '
        Me.Panel2.Size = New System.Drawing.Size(603, 0)
        '
        'spd_Ichiran
        '
        Me.spd_Ichiran.AccessibleDescription = "spd_Ichiran, Sheet1, Row 0, Column 0, "
        Me.spd_Ichiran.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.spd_Ichiran.AutoColor = True
        Me.spd_Ichiran.BackColor = System.Drawing.SystemColors.Control
        Me.spd_Ichiran.DefaultColor = System.Drawing.Color.Empty
        Me.spd_Ichiran.EditModePermanent = True
        Me.spd_Ichiran.EditModeReplace = True
        Me.spd_Ichiran.FocusColor = System.Drawing.Color.Empty
        Me.spd_Ichiran.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spd_Ichiran.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spd_Ichiran.IsKey = False
        Me.spd_Ichiran.IsKeyEnabled = False
        Me.spd_Ichiran.Location = New System.Drawing.Point(12, 99)
        Me.spd_Ichiran.Name = "spd_Ichiran"
        Me.spd_Ichiran.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spd_Ichiran.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spd_Ichiran_Sheet1})
        Me.spd_Ichiran.Size = New System.Drawing.Size(574, 401)
        Me.spd_Ichiran.TabIndex = 150
        Me.spd_Ichiran.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'spd_Ichiran_Sheet1
        '
        Me.spd_Ichiran_Sheet1.Reset()
        Me.spd_Ichiran_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spd_Ichiran_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spd_Ichiran_Sheet1.ColumnCount = 2
        Me.spd_Ichiran_Sheet1.RowCount = 1
        Me.spd_Ichiran_Sheet1.AllowNoteEdit = True
        Me.spd_Ichiran_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spd_Ichiran_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "コード"
        Me.spd_Ichiran_Sheet1.ColumnHeader.Cells.Get(0, 0).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spd_Ichiran_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightSteelBlue
        Me.spd_Ichiran_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "社員名称"
        Me.spd_Ichiran_Sheet1.ColumnHeader.Cells.Get(0, 1).VisualStyles = FarPoint.Win.VisualStyles.Off
        FpSpread1_Sheet2_TextCellType1.Static = True
        Me.spd_Ichiran_Sheet1.Columns.Get(0).CellType = FpSpread1_Sheet2_TextCellType1
        Me.spd_Ichiran_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spd_Ichiran_Sheet1.Columns.Get(0).Label = "コード"
        Me.spd_Ichiran_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spd_Ichiran_Sheet1.Columns.Get(0).Width = 146.0!
        FpSpread1_Sheet2_TextCellType2.Static = True
        Me.spd_Ichiran_Sheet1.Columns.Get(1).CellType = FpSpread1_Sheet2_TextCellType2
        Me.spd_Ichiran_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spd_Ichiran_Sheet1.Columns.Get(1).Label = "社員名称"
        Me.spd_Ichiran_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spd_Ichiran_Sheet1.Columns.Get(1).Width = 400.0!
        Me.spd_Ichiran_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spd_Ichiran_Sheet1.RowHeader.Visible = False
        Me.spd_Ichiran_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmSearchSyain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(603, 585)
        Me.Controls.Add(Me.spd_Ichiran)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchSyain"
        Me.ShowSplash = False
        Me.Text = "社員検索"
        Me.Controls.SetChildIndex(Me.gbx_PgsBar, 0)
        Me.Controls.SetChildIndex(Me.FuncSelect, 0)
        Me.Controls.SetChildIndex(Me.FuncFind, 0)
        Me.Controls.SetChildIndex(Me.FuncClose, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.spd_Ichiran, 0)
        Me.gbx_PgsBar.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spd_Ichiran, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spd_Ichiran_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spd_Ichiran As CommonControl.ExSpread
    Friend WithEvents spd_Ichiran_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
