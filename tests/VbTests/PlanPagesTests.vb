Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 30.7: the 提供サービス計画書 訪問介護計画書 page lists the user's plan, shows it and saves an edit (on DataLayerTests' database).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub HomeCarePlanPage_ListsTheUsersPlanAndSavesItsFields()
        ' The plan row a 訪問介護 基本情報 makes beside itself (SetParamaterTo関連データAt新規作成時).
        Dim made As New cデータ_提供サービス計画書_訪問介護計画書
        made.ClearData()
        made.FK_利用者 = "KYHK01"
        made.FK_計画基準 = 7
        made.計画書番号 = 1
        made.作成日 = New Date(2023, 4, 1)
        Assert.True(made.SaveData(True))

        ' As Run.DispatchPage(提供サービス計画書_訪問介護, page 2) opens it, then the screen starts.
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問介護
        Run.PageNo = 2
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c提供サービス計画書_訪問介護計画書()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f提供サービス計画書_訪問介護計画書)
        Try
            ' The user picked in the side list.
            mFirstCare_共通情報.Selected利用者Key = "KYHK01"
            screen.InvokeMakeList()
            Assert.Equal(1, form.cmb計画作成日.Items.Count)
            form.cmb計画作成日.SelectedIndex = 0
            screen.クライアントForm_DataListSelected(form.cmb計画作成日, EventArgs.Empty)
            Assert.Equal(New Date(2023, 4, 1), form.DateS作成日._My日付)

            form.Ttxt援助目標._MyText = "入浴を続けられる"
            form.chk印刷対象_特記事項.Checked = False
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.PropData.SaveData(False))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        Dim saved As New cデータ_提供サービス計画書_訪問介護計画書
        Assert.True(saved.LoadData("", "[FK_計画基準] = 7", ""))
        Assert.Equal("入浴を続けられる", saved.援助目標)
        Assert.False(saved.印刷対象_特記事項)
        Assert.Equal(1, saved.計画書番号)
    End Sub

    <Fact>
    Public Sub DayServicePlanList_SortsByTheDateItShows()
        ' Page 10 of 通所介護 shows the older plan when it is later than the H27 plan, so the side list sorts by that date.
        Dim rd As New FirstCareV5.cCashRiyosya With {.K_通所介護計画書_最新作成日 = #4/1/2021#, .K_H27通所介護計画書_最新作成日 = #4/1/2020#}
        Dim minor = FirstCareV5.Run.MinorNo, page = FirstCareV5.Run.PageNo
        Try
            FirstCareV5.Run.MinorNo = FCLib.en.タブシート_番号.提供サービス計画書_通所介護
            FirstCareV5.Run.PageNo = 10
            Assert.Equal(Format(DateDiff(DateInterval.Day, #1/1/1900#, #4/1/2021#), "0000000000"),
                         FirstCareV5.m利用者リスト_島村担当分.brivariaMakeKeyList(FCLib.en.タブボタン_番号.居宅サービス計画, rd))
        Finally
            FirstCareV5.Run.MinorNo = minor
            FirstCareV5.Run.PageNo = page
        End Try
    End Sub

    <Fact>
    Public Sub DayServicePlanEvaluation_NewPlanLeavesNoRowOfTheOldPlanSelected()
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.提供サービス計画書_通所介護
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c提供サービス計画書_H27通所介護計画書評価()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f提供サービス計画書_H27通所介護計画書評価)
        Try
            ' A plan of two rows is shown and its second row clicked.
            Dim plan = DirectCast(screen.PropData, cデータ_提供サービス計画書_H27通所介護計画書)
            For Each aim In {"入浴", "体操"}
                plan.mListデータ_提供内容.Add(New cデータ_提供サービス計画書_H27通所介護_サービス提供内容 With {.目的とケアの提供方針_内容 = aim, .評価_実施 = "実施"})
            Next
            screen.InvokeData2Screen()
            GetType(c提供サービス計画書_H27通所介護計画書評価).GetMethod("Row_Clicked_評価List", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(screen, {plan.mListデータ_提供内容(1), 2})
            Assert.True(form.rdo実施.Checked)

            ' 新規 clears the plan: the cleared plan shows no row's rating.
            screen.InvokeClearData()
            Assert.False(form.rdo実施.Enabled)
            Assert.False(form.rdo実施.Checked)
        Finally
            c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 = 0
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

End Class
