Imports System.IO
Imports CommonControl
Imports MyUtility

' The rules of MyUtility, CommonControl and MySqlDB that the screens rest on.
Public Class PartsTests

    <Fact>
    Public Sub NzRoundingAndTax()
        ' nz gives the default for DBNull and Nothing. An empty string with no default stays
        ' empty, and a blank is kept, not replaced.
        Assert.Equal("x", clsUtil.nz(DBNull.Value, "x"))
        Assert.Equal(0, clsUtil.nz(Nothing, 0))
        Assert.Equal("", clsUtil.nz(""))
        Assert.Equal(" ", clsUtil.nz(" ", "x"))
        ' RoundUp goes away from zero (12.1 gives 13, -12.1 gives -13), RoundDown goes towards
        ' zero, and HalfAdjust rounds .5 upward (12.5 gives 13, 12.49 gives 12).
        Assert.Equal({13D, -13D, 12D, -12D, 13D, 12D}, {12.1D.ToRoundUp(0), (-12.1D).ToRoundUp(0), 12.9D.ToRoundDown(0), (-12.9D).ToRoundDown(0), 12.5D.ToHalfAdjust(0), 12.49D.ToHalfAdjust(0)})

        Db.Exec("DELETE FROM M_TAX")
        ' Rate 0.08 covers 20140401 to 20190930. The second rate, with end date 0, still applies
        ' to 20240101.
        Db.Exec("INSERT INTO M_TAX (番号, 消費税率, 適用開始日, 適用終了日) VALUES (1, 0.08, 20140401, 20190930), (2, 0.1, 20191001, 0)")
        MySqlDB.SqlDB.Sql_Disconnect()   ' whatever a test before left open, as at start-up
        Try
            MySqlDB.SqlDB.Sql_Connect(True)
            ' 1244 × 0.1 = 124.4, which gives 124 with mode 0, 125 with mode 1 and 124 with mode
            ' 2. On 20190930, 1244 × 0.08 = 99.52, which mode 0 turns into 100. Before the first
            ' start date there is no rate, so the tax is 0.
            Assert.Equal({124D, 125D, 124D, 100D, 0D}, {clsUtil.ComputeTax(1244, 0, 20240101), clsUtil.ComputeTax(1244, 1, 20240101), clsUtil.ComputeTax(1244, 2, 20240101),
                                                       clsUtil.ComputeTax(1244, 0, 20190930), clsUtil.ComputeTax(1244, 0, 20140331)})
        Finally
            MySqlDB.SqlDB.Sql_Disconnect()
            Db.Exec("DELETE FROM M_TAX")
        End Try
    End Sub

    ' A screen's save (SqlserCommand) lets no other work of the window run inside its transaction
    ' on the shared connection, as the main menu's Activated query would.
    <Fact>
    Public Sub AQueryPostedBeforeASaveRunsAfterItsTransaction()
        Db.Exec("DELETE FROM M_TAX")
        Dim window As New Form
        Dim count As Object = Nothing
        MySqlDB.SqlDB.Sql_Disconnect()   ' whatever a test before left open, as at start-up
        Try
            MySqlDB.SqlDB.Sql_Connect(True)
            window.Show()
            ' BeginInvoke only queues the query on the window's message loop. Execute runs the
            ' whole save without pumping that queue, so count is still Nothing afterwards. The
            ' DoEvents call then runs the query, which sees both committed rows.
            window.BeginInvoke(New Action(Sub() count = MySqlDB.SqlDB.SqlSelect("SELECT COUNT(*) FROM M_TAX").Rows(0)(0)))
            Dim save As MySqlDB.SqlserCommand = MySqlDB.SqlDB.GetCommand()
            save.AddQuery("INSERT INTO M_TAX (番号, 消費税率, 適用開始日, 適用終了日) VALUES (@p0, @p1, @p2, @p3)", 1, 0.08D, 20140401, 20190930)
            save.AddQuery("INSERT INTO M_TAX (番号, 消費税率, 適用開始日, 適用終了日) VALUES (@p0, @p1, @p2, @p3)", 2, 0.1D, 20191001, 0)
            Assert.Equal(MySqlDB.SqlDB.SqlStatus.SqlNomal, save.Execute())
            Assert.Null(count)
            Application.DoEvents()
            Assert.Equal(2, CInt(count))
        Finally
            window.Dispose()
            MySqlDB.SqlDB.Sql_Disconnect()
            Db.Exec("DELETE FROM M_TAX")
        End Try
    End Sub

    <Fact>
    Public Sub ShiftJisBytesIniFilesAndDates()
        ' In Shift_JIS the half-width kana and "A" take 1 byte each, and the hiragana and the
        ' full-width digit take 2 each: 6 in all.
        Assert.Equal(6, Str.GetByteCount("ｱあA１"))
        ' Single quotes are doubled for SQL text.
        Assert.Equal("O''Neil", Str.IwantDbString("O'Neil"))

        Dim file As String = Path.GetTempFileName()
        Try
            ' Focus is written twice, and the second write replaces the first. "Bad" has only two
            ' parts, so it reads back as Color.Empty.
            Ini.PutIniString(file, "色", "Focus", "10, 20,30")
            Ini.PutIniString(file, "色", "Bad", "10,20")
            Ini.PutIniString(file, "PATH", "DIR", "C:\取込")
            Ini.PutIniString(file, "色", "Focus", "1,2,3")
            ' Section and key are matched regardless of case.
            Assert.Equal("C:\取込", Ini.GetIniString(file, "path", "dir"))
            Assert.Equal(Color.FromArgb(1, 2, 3), Ini.GetCommonColor(file, "色", "Focus"))
            Assert.Equal(Color.Empty, Ini.GetCommonColor(file, "色", "Bad"))
            Assert.Equal("", Ini.GetIniString(file, "色", "None"))
            Assert.Contains("[色]", IO.File.ReadAllText(file, Text.Encoding.GetEncoding("shift_jis")))
        Finally
            IO.File.Delete(file)
        End Try

        Assert.Equal("2024/03/05", MyDateTime.Format(20240305, 0, True, "YMD", True, False))
        ' An impossible date such as 20240231 formats to an empty string.
        Assert.Equal("", MyDateTime.Format(20240231, 0, True, "YMD", True, False))
        Assert.Equal("2024/03/05", MyDateTime.DisplayValueSpread(20240305))
        ' SaveValueSpread takes the date with or without slashes; empty text gives 0.
        Assert.Equal({20240305, 20240305, 0}, {MyDateTime.SaveValueSpread("2024/03/05"), MyDateTime.SaveValueSpread("20240305"), MyDateTime.SaveValueSpread("")})
    End Sub

    <Fact>
    Public Sub ExControlsHandValuesInAndOut()
        ' With IsZeroSupplement, values are padded with zeros to MaxLength, so 12 becomes "00012".
        ' "0" counts as zero-empty but not as empty.
        Dim text As New ExText With {.MaxLength = 5, .IsZeroSupplement = True}
        text.InValue = DBNull.Value
        Assert.True(text.IsEmpty)
        text.InValue = 12
        Assert.Equal("00012", text.OutValue)
        text.InValue = "0"
        Assert.True(text.IsZeroEmpty)
        Assert.False(text.IsEmpty)

        Dim number As New ExNumber()
        ' The format allows 2 decimals, so 12.345 is stored as 12.35. Empty text gives Nothing and
        ' counts as zero-empty.
        Format.SetNumberFormat(number, 999.99D, 0, 2)
        number.InValue = 12.345D
        Assert.Equal(12.35D, number.OutValue)
        number.InValue = String.Empty
        Assert.Null(number.OutValue)
        Assert.True(number.IsZeroEmpty)

        Dim day As New ExDate()
        day.InValue = "20240305"
        Assert.Equal(20240305, day.YMDValue)
        day.InValue = 0
        Assert.Equal(0, day.YMDValue)

        Dim panel As New ExPanel()
        panel.Controls.Add(New ExRadioButton With {.Value = "0", .Checked = True})
        panel.Controls.Add(New ExRadioButton With {.Value = "1"})
        ' The panel checks the radio button whose Value matches, and OutValue reports that Value.
        panel.InValue = 1
        Assert.Equal("1", panel.OutValue)

        Dim combo As New ExComboBox()
        clsUtil.SetComboItem_KANA(combo)
        ' The combo shows the item with that code as "code:name". A code not in the list leaves
        ' OutValue empty.
        combo.InValue = "3"
        Assert.Equal("3:で終わる", combo.Text)
        combo.InValue = "9"
        Assert.Equal("", combo.OutValue)
    End Sub

    ' Types into a box as the keyboard would.
    Private Class TypedText
        Inherits ExText
        ''' <summary>
        ''' Each character goes through OnKeyPress first. It is appended only if no handler set
        ''' Handled and the text is still shorter than MaxLength, so the format's key filter alone
        ''' decides what is kept.
        ''' </summary>
        Public Sub Type(keys As String)
            For Each c As Char In keys
                Dim e As New KeyPressEventArgs(c)
                OnKeyPress(e)
                If Not e.Handled AndAlso Text.Length < MaxLength Then Text &= e.KeyChar
            Next
        End Sub
    End Class

    <Fact>
    Public Sub FormatLimitsWhatCanBeTyped()
        ' SetTextFormat caps the length at 6, so "123-4567" stops at "123-45" and "(03)1-2" at
        ' "(03)1-".
        Dim typed = Function(type As Format.TextType, keys As String) As String
                        Dim box As New TypedText()
                        Format.SetTextFormat(box, 6, type)
                        box.Type(keys)
                        Return box.Text
                    End Function
        ' NUMBER drops letters and "-", AlphaNumeric drops "-", and FULL turns half-width
        ' characters into full-width ones.
        Assert.Equal("1234", typed(Format.TextType.NUMBER, "1a2-34"))
        Assert.Equal("123-45", typed(Format.TextType.POSTCODE, "123-4567"))
        Assert.Equal("(03)1-", typed(Format.TextType.TEL, "(03)1-2"))
        Assert.Equal("ＡＢ１", typed(Format.TextType.FULL, "AB1"))
        Assert.Equal("a1", typed(Format.TextType.AlphaNumeric, "a-1"))
    End Sub

End Class
