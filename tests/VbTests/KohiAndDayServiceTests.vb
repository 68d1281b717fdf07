Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issues 58.1, 58.5 and 59.1 on DataLayerTests' database: a 公費 shows its saved services again when loaded (its
''' 制度 radio's caption finds the scheme), 通所日付別's 開始時間 filter lists the start times in order, and 飲食品軽減税率
''' (居住 mode) has its buttons and page bar below the sheet tabs and saves a charge's group.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub KohiScreen_ShowsTheSavedServicesAgainOnLoad()
        ' A 公費 of 4.更正医療 (15:1, services 13, 14, 16, ...) saved with 訪問看護 and 訪問リハ ticked.
        For Each rec As cAdo In New SelectAppend("M_利用者情報_公費", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("FK_利用者", "KH_U1")
            rec.SetString("制度", "15:1")
            rec.SetString("保険者番号", "131003")
            rec.SetString("被保険者番号", "0000000001")
            rec.SetDate("有効期間_開始", New Date(2020, 4, 1))
            rec.SetDate("有効期間_終了", New Date(2099, 3, 31))
            rec.SetString("種類13_訪問看護", "1")
            rec.SetString("種類14_訪問リハ", "1")
        Next
        fc.AdoObj_Seq.GetRs_SelectAll("M_利用者情報_公費", "[FK_利用者] = 'KH_U1'", "")
        Dim key As String = fc.AdoObj_Seq.GetString("更新キー")

        mFirstCare_共通情報.Selected利用者Key = "KH_U1"
        Dim screen As c利用者_公費画面 = Nothing
        Try
            screen = New c利用者_公費画面()
            screen.クライアントForm_Myプログラム開始()
            Dim form = DirectCast(Run.クライアントForm, f利用者_公費画面)
            ' As a click on the record in the screen's list loads it.
            screen.InvokeLoadData("[更新キー] = '{0}'", key)
            screen.InvokeData2Screen()
            Assert.True(form.RadioButton4.Checked)
            Assert.Equal({True, True, False}, {form.chk訪問看護13.Checked, form.chk訪問リハ14.Checked, form.chk通所リハ16.Checked})
            ' Choosing another scheme ticks its services (3.通院医療: 13 and 63).
            form.RadioButton3.Checked = True
            form.RadioButton3.PerformClick()
            Assert.Equal({True, False, False}, {form.chk訪問看護13.Checked, form.chk訪問リハ14.Checked, form.chk通所リハ16.Checked})
        Finally
            If screen IsNot Nothing Then CloseUserSheet(screen)
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

    <Fact>
    Public Sub DayServiceByDate_ListsTheStartTimesInOrder()
        ' The own 通所介護 office, and two users with a day-service visit of it today: the first at 10:00, the other at 09:30.
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF Then .Append()
            .SetString("自己_PK_事業所_15", "KD_J1")
            .Update()
        End With
        AddLabelUser("KD_U1", "青木", "一郎", "ｱｵｷ", "", "")
        AddLabelUser("KD_U2", "和田", "二郎", "ﾜﾀﾞ", "", "")
        For Each visit In {Tuple.Create("KD_U1", 10.0), Tuple.Create("KD_U2", 9.5)}
            For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_プラン_メイン", visit.Item1 & "_P")
                rec.SetString("FK_利用者", visit.Item1)
                rec.SetString("FK_サービス事業所", "KD_J1")
                rec.SetString("対象_サービス種類", "15")
                rec.SetDate("サービス開始日時", fc.d日付関係.当日(False).AddHours(visit.Item2))
                rec.SetDate("サービス終了日時", fc.d日付関係.当日(False).AddHours(16))
            Next
        Next
        mCashManager.ReloadCashData(True)

        Run.MajorNo = en.タブボタン_番号.日常業務
        Run.MinorNo = en.タブシート_番号.日常業務_提供_通所介護日付別設定
        Dim screen As c日常業務_サービス提供_通所系日付別設定 = Nothing
        Try
            screen = New c日常業務_サービス提供_通所系日付別設定()
            Dim combo = DirectCast(Run.クライアントForm, f日常業務_サービス提供_通所日付別設定).cmb開始時間
            Assert.Equal({"", "09:30", "10:00"}, combo.Items.Cast(Of cComboData)().Select(Function(c) c.内部キー))
        Finally
            If screen IsNot Nothing Then Run.クライアントForm.Close() : screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            With fc.AdoObj_Upd
                .GetRs_Update("M_登録情報_自社", "")
                .SetString("自己_PK_事業所_15", "")
                .Update()
            End With
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

    <Fact>
    Public Sub ReducedTaxRateScreen_PutsItsButtonsBelowTheSheetTabs()
        Try
            OpenOtherInfo("-9", en.画面PageNo_登録情報_その他情報.飲食品軽減税率)
            Dim form = DirectCast(Run.クライアントForm, f登録_飲食品軽減税率)
            Dim sheets = DirectCast(GetType(RunNew_タブボタン_タブシート).GetField("mタブシートリスト", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), List(Of MyPictureボタン))
            Dim tabsBottom As Integer = sheets.Max(Function(t) t.Bottom)
            Dim formTop As Integer = OtherInfoFrame.Controls.OfType(Of MdiClient)().First().Top + form.Top
            For Each c As Control In {form.btn保存, form.chk無効も表示, form.btn列移動左, form.btn列移動右}
                Assert.InRange(formTop + c.Top, tabsBottom, Integer.MaxValue)
            Next
            ' The その他情報 page bar, as the other pages have it.
            Dim bar = form.Controls.Find("My登録情報_その他情報PageButton1", True)
            Assert.Single(bar)
            Assert.InRange(formTop + bar(0).Top, tabsBottom, Integer.MaxValue)
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    <Fact>
    Public Sub ReducedTaxRateScreen_SavesAChargesGroup()
        ' A reduced-rate meal charge of the 居住 services, as 料金情報 keeps it.
        For Each rec As cAdo In New SelectAppend(cデータ_登録_有料サービス_201910._TBL名, fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("課金コード", "KT01")
            rec.SetString("課金名称", "朝食")
            rec.SetString("有効フラグ", "1")
            rec.SetString("税区分", "軽減税率")
            rec.SetString("税区分_軽減税率_食事関連項目", "1")
            rec.SetString("課金単位", "2.日単位")
            rec.SetString("対象_サービス種類", "5")
        Next
        Try
            OpenOtherInfo("-9", en.画面PageNo_登録情報_その他情報.飲食品軽減税率)
            Dim form = DirectCast(Run.クライアントForm, f登録_飲食品軽減税率)
            Dim row = form.dgv食事グループ課金.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "KT01")
            ' Its first group ticked, then 保存 pressed (the handler the screen gives the button; the form is never shown).
            row.Cells(form.colグループ1.Index).Value = True
            Run.クライアントClass.Click_保存ボタン(form.btn保存, EventArgs.Empty)
            fc.AdoObj_Seq.GetRs_SelectAll(cデータ_登録_飲食品軽減税率.TBL_NAME, "[課金コード] = 'KT01'", "")
            Assert.False(fc.AdoObj_Seq.EOF)
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    <Fact>
    Public Sub MonthlyChargeBasePriceForProration_FallsBackToTheBasePrice()
        ' A fixed monthly charge (33000 with tax, 30000 without) whose day rate without tax is set only for 31-day months:
        ' a 28-day month has none, so the base price per month is 金額_本体.
        Dim charge As New cデータ_登録_有料サービス_201910 With {.課金単位 = "1.月単位", .料金計算単位 = "1.固定", .金額 = 33000, .金額_本体 = 30000,
            .月単位_月末が31日のときの金額_本体 = 1000}
        Assert.Equal(30000, charge._p日割り単価のための月別本体単価(#2/1/2023#))
    End Sub

    ''' <summary>The fixed monthly charge MP01 of the new master: its 30-day month rate is 1100 with tax and 1000 without.</summary>
    Private Shared Sub AddMonthlyChargeMP01()
        For Each rec As cAdo In New SelectAppend(cデータ_登録_有料サービス_201910._TBL名, fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("課金コード", "MP01")
            rec.SetString("有効フラグ", "1")
            rec.SetString("課金単位", "1.月単位")
            rec.SetString("料金計算単位", "1.固定")
            rec.SetInt("金額", 33000)
            rec.SetInt("金額_本体", 30000)
            rec.SetInt("月単位_月末が30日のときの金額", 1100)
            rec.SetInt("月単位_月末が30日のときの金額_本体", 1000)
        Next
        cデータ_登録_有料サービス_201910.CreateCash(True)
    End Sub

    <Fact>
    Public Sub ResidentServiceExpansion_WritesTheDayRateWithoutTaxAsTheBodyDayRate()
        ' A confirmed stay with the fixed monthly charge MP01: April 2020's expansion writes 1000 as 日割り本体単価 and 1100 as 日割り単価.
        OnOwnDatabase(
            Sub()
                AddMonthlyChargeMP01()
                AddUserWithCard("RS000001", "あ", "0000000001")
                mCashManager.ReloadCashData(True)
                Dim stay As New cデータ_予約情報 With {.FK_部屋コード = "R1", .FK_利用者 = "RS000001", .開始日 = #4/1/2020#, .終了日 = #4/30/2020#, .予約確定フラグ = True}
                stay.f_Set追加または変更_201910(cデータ_予約情報.enum項目ID.居住, "MP01", "1", "33000", "", "30000")
                For Each rec As cAdo In New SelectAppend("T_入居管理_入居期間管理_部屋予約情報", fc.AdoObj_Upd)
                    rec.Append()
                    stay.SaveData_Ado(rec, True)
                Next
                dスケジュールの一括月展開_居住サービスのみ.f_Save居住サービス(fc.AdoObj_Upd, "RS000001", 202004)
                fc.AdoObj_Seq.GetRs_SelectAll(cデータ_居住利用._TBL名, "[課金コード] = 'MP01'", "")
                Assert.Equal({1000, 1100}, {fc.AdoObj_Seq.GetInt("日割り本体単価"), fc.AdoObj_Seq.GetInt("日割り単価")})
            End Sub)
    End Sub

End Class
