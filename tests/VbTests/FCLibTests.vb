Imports FCLib
Imports FCLib.fc

''' <summary>The FCLib rules the parts' jobs rest on: 和暦 dates, Shift_JIS widths, stored-text markers, INI settings, modes.</summary>
Public Class FCLibTests

    <Fact>
    Public Sub 和暦YMD_changes_era_on_the_first_day_of_令和()
        Assert.Equal("平成31年04月30日", fc.d日付関係.和暦YMD(#4/30/2019#, False))
        Assert.Equal("令和元年05月01日", fc.d日付関係.和暦YMD(#5/1/2019#, False))
        Assert.Equal("令和06年04月01日", fc.d日付関係.和暦YMD(#4/1/2024#, True))
        Assert.Equal("", fc.d日付関係.和暦YMD(#1/1/1900#, True))
    End Sub

    <Fact>
    Public Sub Era_text_parses_back_to_the_date()
        Assert.Equal(#4/1/2024#, DateJp.CDate("令和6年4月1日"))
        Assert.Equal(#5/1/2019#, DateJp.CDate("令和元年5月1日"))
        Assert.Equal(#4/30/2019#, DateJp.CDate(" 平成 31年04月30日"))
        Dim d As Date = #4/1/2024#
        Assert.Equal(d, DateJp.CDate(fc.d日付関係.和暦簡略Dot表示YMD(d)))
        Assert.False(DateJp.TryParse("令和6年2月30日", Nothing))
    End Sub

    <Fact>
    Public Sub Era_boundaries_and_month_arithmetic()
        Assert.Equal(#4/30/2019#, fc.d日付関係.GetJapaneseEraLastDate("平成").Value)
        Assert.Equal(#5/1/2019#, fc.d日付関係.GetJapaneseEraFirstDate("令和").Value)
        Assert.Equal(202501, fc.d日付関係.西暦YM_Int翌月または前月(202412, 1))
        Assert.Equal(#6/30/2024#, fc.d日付関係.三ヶ月後の前日(#4/1/2024#))
        ' members FCLib takes from 012's date class
        Assert.Equal(23, fc.d日付関係.年齢(#5/20/2000#, #5/10/2024#))
        Assert.Equal(#2/29/2024#, fc.d日付関係.月末(202402))
    End Sub

    <Fact>
    Public Sub Widths_count_Shift_JIS_bytes()
        Assert.Equal(3, fc.s文字関係.ByteLengthFromString("あA"))
        Assert.Equal("あい", fc.s文字関係.Mid_半角文字数指定("あいう", 5, False))
        Assert.Equal("あい ", fc.s文字関係.Mid_半角文字数指定("あいう", 5, True))
        Assert.Equal("  5", fc.s文字関係.To文字列_半角文字数桁固定(5, 3))
        Dim lines() As String = fc.s文字関係.MakeSentence("あいうえおABC", 3)
        Assert.Equal({Nothing, "あいう", "えおAB", "C"}, lines)
    End Sub

    <Fact>
    Public Sub Stored_text_markers_round_trip()
        Dim s As String = "a,b""c'd" & vbCrLf & "e"
        Dim enc As String = fc.s文字関係.EncodeChar(s, True)
        Assert.DoesNotContain(",", enc)
        Assert.DoesNotContain(vbLf, enc)
        Assert.Equal(s, fc.s文字関係.DecodeChar(enc, True))
    End Sub

    <Fact>
    Public Sub Ini_settings_read_and_write_their_section_and_key()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "fclib_" & Guid.NewGuid().ToString("N") & ".ini")
        IO.File.WriteAllText(file, "[MSEE]" & vbCrLf & "instance=FirstCareV6" & vbCrLf & "[Debug]" & vbCrLf & "多重起動許可=1" & vbCrLf)
        Try
            Assert.Equal("FirstCareV6", PropIni.GetString("msee", "INSTANCE", file))
            PropIni.SetString("MSEE", "db", "DB1", file)
            PropIni.SetString("印刷オプション", "利用者一覧_サービス種類", "11", file)
            Dim ini As New cIniFile(file)
            Assert.Equal("DB1", ini.GetString("MSEE", "db"))
            Assert.Equal("1", ini.GetString("Debug", "多重起動許可"))
            Assert.Equal("11", ini.GetString("印刷オプション", "利用者一覧_サービス種類"))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Setting_a_mode_switches_from_the_others()
        fc.Is居宅支援モード = True
        fc.Isサービス提供モード = True
        Assert.False(fc.Is居宅支援モード)
        fc.Is居宅支援モード = True
        Assert.False(fc.Isサービス提供モード)
    End Sub

    <Fact>
    Public Sub ToInt_takes_what_the_screens_hold()
        Assert.Equal(12, fc.ToInt("12.9"))
        Assert.Equal(12, fc.ToInt("１２"))
        Assert.Equal(0, fc.ToInt("abc", False))
        Assert.Equal(2, fc.ToInt("2.あり"))
        Assert.Equal(0, fc.ToInt(DBNull.Value))
    End Sub
End Class
