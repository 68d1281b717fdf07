Imports FCLib
Imports FirstCareV5

''' <summary>
''' What a screen of 014 saves and shows is what the user gave: a combo's key through a data class, the values the
''' 初期値情報 screen sets in code, the date box's era check, and the side lists taking the cache's update after a
''' save; on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub ComboOfKeyedItems_SavesTheKeyAndShowsItsItemAgain()
        ' As 利用者 基本's 担当者: items of staff name and staff code, bound by the control's Tag.
        Dim cmb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Tag = "担当者コード_利用者,varchar,20"}
        cmb.Items.Add(New cComboData("山田 華子", "SV001"))
        cmb.Items.Add(New cComboData("佐藤 一郎", "SV002"))
        Dim items As New List(Of cItemData)
        cItemData.Add(items, cmb, "ComboBox", CStr(cmb.Tag), Nothing)

        Dim saved As New cデータ_利用者_基本(items, "M_利用者_個人")
        saved.ClearData()
        cmb.SelectedIndex = 1
        saved.Screen2Data()
        Assert.Equal("SV002", saved.担当者コード_利用者)
        saved.SaveData(True)
        fc.AdoObj_Seq.GetRs_SelectAll("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", saved.PK_利用者), "")
        Assert.Equal("SV002", fc.AdoObj_Seq.GetString("担当者コード_利用者"))

        cmb.SelectedIndex = 0
        Dim read As New cデータ_利用者_基本(items, "M_利用者_個人")
        Assert.True(read.LoadData("", String.Format("[PK_利用者] = '{0}'", saved.PK_利用者), ""))
        read.Data2Screen()
        Assert.Equal("佐藤 一郎", cmb.Text)
    End Sub

    <Fact>
    Public Sub InitialValuesScreenData_SavesTheValuesItsCodeSets()
        ' The screen's data class holds its tagged controls; the count and the print offsets are set in code.
        Dim txt As New TextBox With {.Tag = "備考,varchar,400", .Text = "初期値"}
        Dim items As New List(Of cItemData)
        cItemData.Add(items, txt, "TextBox", CStr(txt.Tag), Nothing)
        Dim data As New cデータ_登録_初期値情報(items, cデータ_登録_初期値情報.TBL_NAME)
        Dim isNew As Boolean = Not data.LoadData() OrElse "" = data.更新キー
        data.Screen2Data()
        data.介護経過記録読込み件数 = 25
        data.印刷_A4たて_上位置 = 3
        data.SaveData(isNew)
        Try
            Dim read As New cデータ_登録_初期値情報
            Assert.True(read.LoadData("", String.Format("[更新キー] = '{0}'", data.更新キー), ""))
            Assert.Equal("初期値", read.備考)
            Assert.Equal(25, read.介護経過記録読込み件数)
            Assert.Equal(3, read.印刷_A4たて_上位置)
        Finally
            ' the table holds one row: a row made here goes again (not only marked deleted: the screens read its first row)
            If isNew Then fc.AdoObj_Upd.ExecCmd(String.Format("DELETE FROM [{0}] WHERE [更新キー] = '{1}'", cデータ_登録_初期値情報.TBL_NAME, data.更新キー))
        End Try
    End Sub

    <Fact>
    Public Sub DateBox_MovesADayPastItsEraIntoTheNextEra()
        Dim shown As String = ""
        Assert.True(MyDate.parseDate(10, "平成 31年05月01日", shown))
        Assert.Equal("令和 01年05月01日", shown)
        Assert.True(MyDate.parseDate(10, "昭和 64年01月08日", shown))
        Assert.Equal("平成 01年01月08日", shown)
        Assert.True(MyDate.parseDate(10, "令和 01年05月01日", shown))
        Assert.Equal("令和 01年05月01日", shown)
    End Sub

    <Fact>
    Public Sub SideLists_TakeTheCacheUpdateASaveLeaves()
        mCashManager.ReloadCashData(True)
        mCashManager.Update管理情報_職員情報(fc.AdoObj_Upd)
        mCashManager.Update管理情報_事業所情報(fc.AdoObj_Upd)
        mCashManager.Update管理情報_利用者基本(fc.AdoObj_Upd, "", False)
        ' Each list's own update takes its flag (here without redrawing), once.
        Assert.True(m職員リスト.キャッシュ自動更新(True))
        Assert.True(m事業所リスト.キャッシュ自動更新(True))
        Assert.True(m利用者リスト.キャッシュ自動更新(True))
        Assert.False(m利用者リスト.キャッシュ自動更新(True))
    End Sub

    ''' <summary>The 分類 and 場所 lists a progress-record screen offers its rows, read as the screen reads them.</summary>
    Private Shared Function ProgressRecordChoices(screenType As Type) As String()()
        Dim screen As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(screenType)
        Const Any As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        screenType.GetMethod("makeComboItems", Any).Invoke(screen, Nothing)
        Return {"m分類Items", "m場所Items"}.Select(Function(f) DirectCast(screenType.GetField(f, Any).GetValue(screen), cComboData()).Select(Function(c) c.内部キー).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub ServiceProgressRecord_OffersEachComboItsOwnHistory()
        ' What 提供 経過記録's save keeps of a row's 分類 and 場所.
        MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", "通所の様子")
        MySentakuCombo.saveToDBヒストリー項目("経過記録_場所", "デイルーム")
        Dim lists = ProgressRecordChoices(GetType(c提供_経過記録))
        Assert.Contains("通所の様子", lists(0))
        Assert.DoesNotContain("デイルーム", lists(0))
        Assert.Contains("デイルーム", lists(1))
    End Sub

    <Fact>
    Public Sub CareSupportProgressRecord_OffersEachComboItsOwnHistory()
        ' What 居宅 支援経過記録's save keeps of a row's 分類 and 場所.
        MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", "モニタリング")
        MySentakuCombo.saveToDBヒストリー項目("経過記録_場所", "利用者宅")
        Dim lists = ProgressRecordChoices(GetType(c介護支援経過記録))
        Assert.Contains("モニタリング", lists(0))
        Assert.DoesNotContain("利用者宅", lists(0))
        Assert.Contains("利用者宅", lists(1))
    End Sub

End Class
