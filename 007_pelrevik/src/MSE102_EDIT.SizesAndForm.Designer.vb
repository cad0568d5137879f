Partial Class MSE102_EDIT
    Inherits CommonForm.CustomForm

    '--------------------------------------------------------------------------------
    'フォームデザイナで使用
    '--------------------------------------------------------------------------------
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeSizesAndForm()
        '
        'btn_SearchSize3
        '
        Me.btn_SearchSize3.TabStop = False
        Me.btn_SearchSize3.UseVisualStyleBackColor = False
        '
        'btn_SearchSize4
        '
        Me.btn_SearchSize4.AutoColor = True
        Me.btn_SearchSize4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SearchSize4.DefaultColor = System.Drawing.Color.Empty
        Me.btn_SearchSize4.FlatAppearance.BorderSize = 0
        Me.btn_SearchSize4.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_SearchSize4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SearchSize4.FocusColor = System.Drawing.Color.Empty
        Me.btn_SearchSize4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SearchSize4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SearchSize4.ImageKey = "さがす.png"
        Me.btn_SearchSize4.ImageList = Me.btnImgListSearch
        Me.btn_SearchSize4.ImageOffKey = "さがす.png"
        Me.btn_SearchSize4.ImageOnKey = "さがす" & Global.Microsoft.VisualBasic.ChrW(79) & Global.Microsoft.VisualBasic.ChrW(78) & ".png"
        Me.btn_SearchSize4.IsKey = False
        Me.btn_SearchSize4.IsKeyEnabled = False
        Me.btn_SearchSize4.Location = New System.Drawing.Point(651, 431)
        Me.btn_SearchSize4.Name = "btn_SearchSize4"
        Me.btn_SearchSize4.Size = New System.Drawing.Size(32, 29)
        Me.btn_SearchSize4.TabIndex = 749
        Me.btn_SearchSize4.TabStop = False
        Me.btn_SearchSize4.UseVisualStyleBackColor = False
        '
        'btn_SearchSize5
        '
        Me.btn_SearchSize5.AutoColor = True
        Me.btn_SearchSize5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SearchSize5.DefaultColor = System.Drawing.Color.Empty
        Me.btn_SearchSize5.FlatAppearance.BorderSize = 0
        Me.btn_SearchSize5.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_SearchSize5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SearchSize5.FocusColor = System.Drawing.Color.Empty
        Me.btn_SearchSize5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SearchSize5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SearchSize5.ImageKey = "さがす.png"
        Me.btn_SearchSize5.ImageList = Me.btnImgListSearch
        Me.btn_SearchSize5.ImageOffKey = "さがす.png"
        Me.btn_SearchSize5.ImageOnKey = "さがす" & Global.Microsoft.VisualBasic.ChrW(79) & Global.Microsoft.VisualBasic.ChrW(78) & ".png"
        Me.btn_SearchSize5.IsKey = False
        Me.btn_SearchSize5.IsKeyEnabled = False
        Me.btn_SearchSize5.Location = New System.Drawing.Point(650, 455)
        Me.btn_SearchSize5.Name = "btn_SearchSize5"
        Me.btn_SearchSize5.Size = New System.Drawing.Size(32, 29)
        Me.btn_SearchSize5.TabIndex = 751
        Me.btn_SearchSize5.TabStop = False
        Me.btn_SearchSize5.UseVisualStyleBackColor = False
        '
        'btn_SearchSize6
        '
        Me.btn_SearchSize6.AutoColor = True
        Me.btn_SearchSize6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SearchSize6.DefaultColor = System.Drawing.Color.Empty
        Me.btn_SearchSize6.FlatAppearance.BorderSize = 0
        Me.btn_SearchSize6.FlatAppearanceBorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn_SearchSize6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SearchSize6.FocusColor = System.Drawing.Color.Empty
        Me.btn_SearchSize6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SearchSize6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SearchSize6.ImageKey = "さがす.png"
        Me.btn_SearchSize6.ImageList = Me.btnImgListSearch
        Me.btn_SearchSize6.ImageOffKey = "さがす.png"
        Me.btn_SearchSize6.ImageOnKey = "さがす" & Global.Microsoft.VisualBasic.ChrW(79) & Global.Microsoft.VisualBasic.ChrW(78) & ".png"
        Me.btn_SearchSize6.IsKey = False
        Me.btn_SearchSize6.IsKeyEnabled = False
        Me.btn_SearchSize6.Location = New System.Drawing.Point(650, 479)
        Me.btn_SearchSize6.Name = "btn_SearchSize6"
        Me.btn_SearchSize6.Size = New System.Drawing.Size(32, 29)
        Me.btn_SearchSize6.TabIndex = 753
        Me.btn_SearchSize6.TabStop = False
        Me.btn_SearchSize6.UseVisualStyleBackColor = False
        '
        'txt_Size5A
        '
        Me.txt_Size5A.AutoColor = True
        Me.txt_Size5A.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size5A.DropDown.AllowDrop = False
        Me.txt_Size5A.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size5A.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size5A.HighlightText = True
        Me.txt_Size5A.IsKey = False
        Me.txt_Size5A.IsKeyEnabled = False
        Me.txt_Size5A.IsZeroSupplement = False
        Me.txt_Size5A.Location = New System.Drawing.Point(843, 458)
        Me.txt_Size5A.Name = "txt_Size5A"
        Me.txt_Size5A.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.txt_Size5A.TabIndex = 21
        Me.txt_Size5A.Text = "99"
        '
        'txt_Size2A
        '
        Me.txt_Size2A.AutoColor = True
        Me.txt_Size2A.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size2A.DropDown.AllowDrop = False
        Me.txt_Size2A.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size2A.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size2A.HighlightText = True
        Me.txt_Size2A.IsKey = False
        Me.txt_Size2A.IsKeyEnabled = False
        Me.txt_Size2A.IsZeroSupplement = False
        Me.txt_Size2A.Location = New System.Drawing.Point(843, 384)
        Me.txt_Size2A.Name = "txt_Size2A"
        Me.txt_Size2A.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.txt_Size2A.TabIndex = 12
        Me.txt_Size2A.Text = "99"
        '
        'txt_Size6A
        '
        Me.txt_Size6A.AutoColor = True
        Me.txt_Size6A.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size6A.DropDown.AllowDrop = False
        Me.txt_Size6A.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size6A.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size6A.HighlightText = True
        Me.txt_Size6A.IsKey = False
        Me.txt_Size6A.IsKeyEnabled = False
        Me.txt_Size6A.IsZeroSupplement = False
        Me.txt_Size6A.Location = New System.Drawing.Point(843, 483)
        Me.txt_Size6A.Name = "txt_Size6A"
        Me.txt_Size6A.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.txt_Size6A.TabIndex = 24
        Me.txt_Size6A.Text = "99"
        '
        'txt_Size4A
        '
        Me.txt_Size4A.AutoColor = True
        Me.txt_Size4A.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size4A.DropDown.AllowDrop = False
        Me.txt_Size4A.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size4A.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size4A.HighlightText = True
        Me.txt_Size4A.IsKey = False
        Me.txt_Size4A.IsKeyEnabled = False
        Me.txt_Size4A.IsZeroSupplement = False
        Me.txt_Size4A.Location = New System.Drawing.Point(843, 434)
        Me.txt_Size4A.Name = "txt_Size4A"
        Me.txt_Size4A.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.txt_Size4A.TabIndex = 18
        Me.txt_Size4A.Text = "99"
        '
        'txt_Size3A
        '
        Me.txt_Size3A.AutoColor = True
        Me.txt_Size3A.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size3A.DropDown.AllowDrop = False
        Me.txt_Size3A.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size3A.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size3A.HighlightText = True
        Me.txt_Size3A.IsKey = False
        Me.txt_Size3A.IsKeyEnabled = False
        Me.txt_Size3A.IsZeroSupplement = False
        Me.txt_Size3A.Location = New System.Drawing.Point(843, 409)
        Me.txt_Size3A.Name = "txt_Size3A"
        Me.txt_Size3A.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.txt_Size3A.TabIndex = 15
        Me.txt_Size3A.Text = "99"
        '
        'txt_Size1A
        '
        Me.txt_Size1A.AutoColor = True
        Me.txt_Size1A.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size1A.DropDown.AllowDrop = False
        Me.txt_Size1A.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size1A.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size1A.HighlightText = True
        Me.txt_Size1A.IsKey = False
        Me.txt_Size1A.IsKeyEnabled = False
        Me.txt_Size1A.IsZeroSupplement = False
        Me.txt_Size1A.Location = New System.Drawing.Point(843, 359)
        Me.txt_Size1A.Name = "txt_Size1A"
        Me.txt_Size1A.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.txt_Size1A.TabIndex = 9
        Me.txt_Size1A.Text = "1234567890"
        '
        'midashiSizeEnd
        '
        Me.midashiSizeEnd.AutoColor = True
        Me.midashiSizeEnd.BackColor = System.Drawing.Color.LightSteelBlue
        Me.midashiSizeEnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.midashiSizeEnd.DefaultColor = System.Drawing.Color.Empty
        Me.midashiSizeEnd.FocusColor = System.Drawing.Color.Empty
        Me.midashiSizeEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.midashiSizeEnd.ForeColor = System.Drawing.Color.Black
        Me.midashiSizeEnd.IsKey = False
        Me.midashiSizeEnd.IsKeyEnabled = False
        Me.midashiSizeEnd.Location = New System.Drawing.Point(843, 334)
        Me.midashiSizeEnd.Name = "midashiSizeEnd"
        Me.midashiSizeEnd.Size = New System.Drawing.Size(107, _SheetHeight)
        Me.midashiSizeEnd.TabIndex = 754
        Me.midashiSizeEnd.Text = "サイズ１２用"
        Me.midashiSizeEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Size5Name
        '
        Me.txt_Size5Name.AutoColor = True
        Me.txt_Size5Name.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size5Name.DropDown.AllowDrop = False
        Me.txt_Size5Name.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size5Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size5Name.HighlightText = True
        Me.txt_Size5Name.IsKey = False
        Me.txt_Size5Name.IsKeyEnabled = False
        Me.txt_Size5Name.IsZeroSupplement = False
        Me.txt_Size5Name.Location = New System.Drawing.Point(684, 458)
        Me.txt_Size5Name.Name = "txt_Size5Name"
        Me.txt_Size5Name.Size = New System.Drawing.Size(152, _SheetHeight)
        Me.txt_Size5Name.TabIndex = 20
        Me.txt_Size5Name.Text = "99"
        '
        'txt_Size2Name
        '
        Me.txt_Size2Name.AutoColor = True
        Me.txt_Size2Name.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size2Name.DropDown.AllowDrop = False
        Me.txt_Size2Name.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size2Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size2Name.HighlightText = True
        Me.txt_Size2Name.IsKey = False
        Me.txt_Size2Name.IsKeyEnabled = False
        Me.txt_Size2Name.IsZeroSupplement = False
        Me.txt_Size2Name.Location = New System.Drawing.Point(684, 384)
        Me.txt_Size2Name.Name = "txt_Size2Name"
        Me.txt_Size2Name.Size = New System.Drawing.Size(152, _SheetHeight)
        Me.txt_Size2Name.TabIndex = 11
        Me.txt_Size2Name.Text = "99"
        '
        'txt_Size6Name
        '
        Me.txt_Size6Name.AutoColor = True
        Me.txt_Size6Name.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size6Name.DropDown.AllowDrop = False
        Me.txt_Size6Name.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size6Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size6Name.HighlightText = True
        Me.txt_Size6Name.IsKey = False
        Me.txt_Size6Name.IsKeyEnabled = False
        Me.txt_Size6Name.IsZeroSupplement = False
        Me.txt_Size6Name.Location = New System.Drawing.Point(684, 483)
        Me.txt_Size6Name.Name = "txt_Size6Name"
        Me.txt_Size6Name.Size = New System.Drawing.Size(152, _SheetHeight)
        Me.txt_Size6Name.TabIndex = _SheetHeight
        Me.txt_Size6Name.Text = "99"
        '
        'txt_Size4Name
        '
        Me.txt_Size4Name.AutoColor = True
        Me.txt_Size4Name.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size4Name.DropDown.AllowDrop = False
        Me.txt_Size4Name.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size4Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size4Name.HighlightText = True
        Me.txt_Size4Name.IsKey = False
        Me.txt_Size4Name.IsKeyEnabled = False
        Me.txt_Size4Name.IsZeroSupplement = False
        Me.txt_Size4Name.Location = New System.Drawing.Point(684, 434)
        Me.txt_Size4Name.Name = "txt_Size4Name"
        Me.txt_Size4Name.Size = New System.Drawing.Size(152, _SheetHeight)
        Me.txt_Size4Name.TabIndex = 17
        Me.txt_Size4Name.Text = "99"
        '
        'txt_Size3Name
        '
        Me.txt_Size3Name.AutoColor = True
        Me.txt_Size3Name.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size3Name.DropDown.AllowDrop = False
        Me.txt_Size3Name.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size3Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size3Name.HighlightText = True
        Me.txt_Size3Name.IsKey = False
        Me.txt_Size3Name.IsKeyEnabled = False
        Me.txt_Size3Name.IsZeroSupplement = False
        Me.txt_Size3Name.Location = New System.Drawing.Point(684, 409)
        Me.txt_Size3Name.Name = "txt_Size3Name"
        Me.txt_Size3Name.Size = New System.Drawing.Size(152, _SheetHeight)
        Me.txt_Size3Name.TabIndex = 14
        Me.txt_Size3Name.Text = "99"
        '
        'txt_Size1Name
        '
        Me.txt_Size1Name.AutoColor = True
        Me.txt_Size1Name.DefaultColor = System.Drawing.Color.Empty
        Me.txt_Size1Name.DropDown.AllowDrop = False
        Me.txt_Size1Name.FocusColor = System.Drawing.Color.Empty
        Me.txt_Size1Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Size1Name.HighlightText = True
        Me.txt_Size1Name.IsKey = False
        Me.txt_Size1Name.IsKeyEnabled = False
        Me.txt_Size1Name.IsZeroSupplement = False
        Me.txt_Size1Name.Location = New System.Drawing.Point(684, 359)
        Me.txt_Size1Name.Name = "txt_Size1Name"
        Me.txt_Size1Name.Size = New System.Drawing.Size(152, _SheetHeight)
        Me.txt_Size1Name.TabIndex = 8
        Me.txt_Size1Name.Text = "1234567890"
        '
        'MSE102_EDIT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 741)
        Me.ControlBox = False
        Me.Controls.Add(Me.txt_Size5Name)
        Me.Controls.Add(Me.txt_Size2Name)
        Me.Controls.Add(Me.txt_Size6Name)
        Me.Controls.Add(Me.txt_Size4Name)
        Me.Controls.Add(Me.txt_Size3Name)
        Me.Controls.Add(Me.txt_Size1Name)
        Me.Controls.Add(Me.txt_Size5A)
        Me.Controls.Add(Me.txt_Size2A)
        Me.Controls.Add(Me.txt_Size6A)
        Me.Controls.Add(Me.txt_Size4A)
        Me.Controls.Add(Me.txt_Size3A)
        Me.Controls.Add(Me.txt_Size1A)
        Me.Controls.Add(Me.midashiSizeEnd)
        Me.Controls.Add(Me.txt_Size5)
        Me.Controls.Add(Me.btn_SearchSize5)
        Me.Controls.Add(Me.txt_Size2)
        Me.Controls.Add(Me.txt_Size6)
        Me.Controls.Add(Me.txt_Size4)
        Me.Controls.Add(Me.txt_Size3)
        Me.Controls.Add(Me.btn_SearchSize6)
        Me.Controls.Add(Me.btn_SearchSize4)
        Me.Controls.Add(Me.btn_SearchSize3)
        Me.Controls.Add(Me.btn_SearchSize2)
        Me.Controls.Add(Me.txt_Size1)
        Me.Controls.Add(Me.midashiSizeStart)
        Me.Controls.Add(Me.midashiSize)
        Me.Controls.Add(Me.pnl_AsortKbn)
        Me.Controls.Add(Me.midashiAsort)
        Me.Controls.Add(Me.ExLabel15)
        Me.Controls.Add(Me.dte_NokiYmd)
        Me.Controls.Add(Me.ExLabel14)
        Me.Controls.Add(Me.dsp_EdaNo)
        Me.Controls.Add(Me.dsp_HachusyoKanriNo)
        Me.Controls.Add(Me.dsp_FukusyaKbn)
        Me.Controls.Add(Me.ExLabel12)
        Me.Controls.Add(Me.ExLabel10)
        Me.Controls.Add(Me.dsp_KanriNo)
        Me.Controls.Add(Me.ExLabel11)
        Me.Controls.Add(Me.dsp_TorihikiKbn)
        Me.Controls.Add(Me.ExLabel9)
        Me.Controls.Add(Me.spdList)
        Me.Controls.Add(Me.num_KeisanSuryo)
        Me.Controls.Add(Me.ExLabel8)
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
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.dsp_VendorName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.ExLabel2)
        Me.Controls.Add(Me.ExLabel4)
        Me.Controls.Add(Me.ExLabel3)
        Me.Controls.Add(Me.btnSearch_Vendor)
        Me.Controls.Add(Me.btn_SearchSize1)
        Me.Name = "MSE102_EDIT"
        Me.ShowSplash = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ編集"
        Me.Controls.SetChildIndex(Me.btn_SearchSize1, 0)
        Me.Controls.SetChildIndex(Me.btnSearch_Vendor, 0)
        Me.Controls.SetChildIndex(Me.ExLabel3, 0)
        Me.Controls.SetChildIndex(Me.ExLabel4, 0)
        Me.Controls.SetChildIndex(Me.ExLabel2, 0)
        Me.Controls.SetChildIndex(Me.btnAdd, 0)
        Me.Controls.SetChildIndex(Me.btnClose, 0)
        Me.Controls.SetChildIndex(Me.dsp_VendorName, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.btnCopy, 0)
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
        Me.Controls.SetChildIndex(Me.ExLabel8, 0)
        Me.Controls.SetChildIndex(Me.num_KeisanSuryo, 0)
        Me.Controls.SetChildIndex(Me.spdList, 0)
        Me.Controls.SetChildIndex(Me.ExLabel9, 0)
        Me.Controls.SetChildIndex(Me.dsp_TorihikiKbn, 0)
        Me.Controls.SetChildIndex(Me.ExLabel11, 0)
        Me.Controls.SetChildIndex(Me.dsp_KanriNo, 0)
        Me.Controls.SetChildIndex(Me.ExLabel10, 0)
        Me.Controls.SetChildIndex(Me.ExLabel12, 0)
        Me.Controls.SetChildIndex(Me.dsp_FukusyaKbn, 0)
        Me.Controls.SetChildIndex(Me.dsp_HachusyoKanriNo, 0)
        Me.Controls.SetChildIndex(Me.dsp_EdaNo, 0)
        Me.Controls.SetChildIndex(Me.ExLabel14, 0)
        Me.Controls.SetChildIndex(Me.dte_NokiYmd, 0)
        Me.Controls.SetChildIndex(Me.ExLabel15, 0)
        Me.Controls.SetChildIndex(Me.midashiAsort, 0)
        Me.Controls.SetChildIndex(Me.pnl_AsortKbn, 0)
        Me.Controls.SetChildIndex(Me.midashiSize, 0)
        Me.Controls.SetChildIndex(Me.midashiSizeStart, 0)
        Me.Controls.SetChildIndex(Me.txt_Size1, 0)
        Me.Controls.SetChildIndex(Me.btn_SearchSize2, 0)
        Me.Controls.SetChildIndex(Me.btn_SearchSize3, 0)
        Me.Controls.SetChildIndex(Me.btn_SearchSize4, 0)
        Me.Controls.SetChildIndex(Me.btn_SearchSize6, 0)
        Me.Controls.SetChildIndex(Me.txt_Size3, 0)
        Me.Controls.SetChildIndex(Me.txt_Size4, 0)
        Me.Controls.SetChildIndex(Me.txt_Size6, 0)
        Me.Controls.SetChildIndex(Me.txt_Size2, 0)
        Me.Controls.SetChildIndex(Me.btn_SearchSize5, 0)
        Me.Controls.SetChildIndex(Me.txt_Size5, 0)
        Me.Controls.SetChildIndex(Me.midashiSizeEnd, 0)
        Me.Controls.SetChildIndex(Me.txt_Size1A, 0)
        Me.Controls.SetChildIndex(Me.txt_Size3A, 0)
        Me.Controls.SetChildIndex(Me.txt_Size4A, 0)
        Me.Controls.SetChildIndex(Me.txt_Size6A, 0)
        Me.Controls.SetChildIndex(Me.txt_Size2A, 0)
        Me.Controls.SetChildIndex(Me.txt_Size5A, 0)
        Me.Controls.SetChildIndex(Me.txt_Size1Name, 0)
        Me.Controls.SetChildIndex(Me.txt_Size3Name, 0)
        Me.Controls.SetChildIndex(Me.txt_Size4Name, 0)
        Me.Controls.SetChildIndex(Me.txt_Size6Name, 0)
        Me.Controls.SetChildIndex(Me.txt_Size2Name, 0)
        Me.Controls.SetChildIndex(Me.txt_Size5Name, 0)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txt_RefNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_IndexNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_VendorCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_NohinsakiCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_TokuisakiCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Datakbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_KeisanSuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dte_NokiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_AsortKbn.ResumeLayout(False)
        Me.pnl_AsortKbn.PerformLayout()
        CType(Me.txt_Size1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size5A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size6A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size4A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size5Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size6Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size4Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size3Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Size1Name, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
