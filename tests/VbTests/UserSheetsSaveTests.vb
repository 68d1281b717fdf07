Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 60.3 and 60.5: 利用者情報's 住所地特例 and 認定調査票 save their rows with the user (and the survey number) the
''' screens set, so they are listed and the billing cache finds the period; 注意事項's rows offer what its records hold
''' (区分 in the second combo, no time, print or photo options). On DataLayerTests' database, each screen opened as
''' Run.Dispatchクライアント opens it with the user chosen in the user list.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Function OpenUserSheet(Of T As {c画面_基本, New})(user As String, sheet As en.タブシート_番号) As T
        mCashManager.ReloadCashData(True) ' as the login has it
        mFirstCare_共通情報.Selected利用者Key = user
        Run.MajorNo = en.タブボタン_番号.利用者情報
        Run.MinorNo = sheet
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New T()
        Run.クライアントClass = screen
        Return screen
    End Function

    Private Shared Sub CloseUserSheet(screen As c画面_基本)
        Run.クライアントForm.Close()
        screen.クライアントForm_Nothing()
        Run.クライアントForm = Nothing
        Run.クライアントClass = Nothing
    End Sub

    <Fact>
    Public Sub SpecialAddressScreen_SavesThePeriodWithItsUserAndListsIt()
        For Each rec As cAdo In New SelectAppend("M_登録情報_保険者", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("保険者番号", "132019")
            rec.SetString("保険者名", "八王子市")
            rec.SetBoolean("有効フラグ", True)
        Next
        Dim screen = OpenUserSheet(Of c利用者_住所地特例)("KYJT60", en.タブシート_番号.利用者情報_住所地特例)
        Dim form = DirectCast(Run.クライアントForm, f利用者_住所地特例)
        Try
            screen.InvokeClearData()
            form.cmb保険者番号.SelectedItem = form.cmb保険者番号.Items.Cast(Of cComboData)().First(Function(c) c.内部キー = "132019")
            form.date適用期間_開始._My日付 = New Date(2021, 3, 1)
            form.date適用期間_終了._My日付 = New Date(2021, 9, 30)
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.InvokeSaveData(True))
            screen.InvokeMakeList()
            Assert.Equal(1, form.lst住所地特例情報.List.Count)
            ' The cache the claim reads (InvokeSaveData reloads it).
            Assert.Equal("132019", Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用("KYJT60", New Date(2021, 3, 1)).Single().施設所在保険者番号)
        Finally
            CloseUserSheet(screen)
        End Try
    End Sub

    <Fact>
    Public Sub CertificationSurveyScreen_SavesEachSurveyWithItsUserAndNumber()
        Dim screen = OpenUserSheet(Of c利用者情報_認定調査票)("KYNC60", en.タブシート_番号.利用者情報_認定調査)
        Dim form = DirectCast(Run.クライアントForm, f利用者情報_認定調査票)
        Try
            For i As Integer = 1 To 2
                screen.InvokeClearData()
                ' As 新規 numbers the survey (Click_新規ボタン).
                DirectCast(screen.Getデータ_基本(), cデータ_利用者情報_認定調査票).作成番号 = i
                form.dateP11_実施日時._My日付 = New Date(2021, 3, i)
                Assert.True(screen.InvokeScreen2Data())
                Assert.True(screen.Getデータ_基本().SaveData(True))
            Next
            screen.InvokeMakeList()
            Assert.Equal({"02", "01"}, form.cmb作成日.Items.Cast(Of cComboData)().Select(Function(c) c.ToString().Substring(0, 2)))
        Finally
            CloseUserSheet(screen)
        End Try
    End Sub

    <Fact>
    Public Sub NotesScreen_RowsOfferWhatTheRecordHolds()
        Dim screen = OpenUserSheet(Of c利用者_注意事項)("KYCJ60", en.タブシート_番号.利用者情報_注意事項)
        Dim form = DirectCast(Run.クライアントForm, f介護支援経過)
        Try
            form.Show()
            screen.クライアントForm_Myプログラム開始()
            form.btn行追加.PerformClick()
            Dim row = form.Panel追加行.Controls.OfType(Of My介護支援経過_行)().First(Function(r) r.Visible)
            Assert.False(row.時刻.Visible Or row.強調印字オプション.Visible Or row.印刷オプション.Visible Or row.chk写真.Visible Or row.chk情報公開.Visible)
            row.cmb場所.ComboBox1.Text = "重要"
            row.内容.Text = "転倒注意"
            screen.行Screen2Data()
            Assert.True(screen.ClsSaveData())
        Finally
            CloseUserSheet(screen)
        End Try
        Dim saved As New cデータ_利用者_注意事項
        saved.LoadInf("T_利用者情報_注意事項", "[FK_利用者] = 'KYCJ60'", "")
        Assert.Equal({"重要", "転倒注意"}, {saved.詳細行リスト.Single().区分, saved.詳細行リスト.Single().内容})
    End Sub

    <Fact>
    Public Sub SupportProgressCount_InHomeSupportMode_CountsOnlyTheUsersRows()
        Dim mode = fc.Is居宅支援モード
        Try
            fc.Is居宅支援モード = True
            For Each u In {"KYSK01", "KYSK02"}
                For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_利用者", u)
                Next
                For Each rec As cAdo In New SelectAppend(mAdo.TBL_KAIGOSHIENKEIKA, fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("FK_利用者", u)
                    rec.SetDate("年月日", #6/1/2021#)
                    rec.SetString("サービス名称", If(u = "KYSK01", "43", ""))
                Next
            Next
            Dim ado As cAdo = fc.AdoObj_Upd
            ado.GetRs_Update(mAdo.TBL_KAIGOSHIENKEIKA, "[FK_利用者] = 'KYSK01'")
            mBrivariaModule.経過記録作成日_Update(ado, "KYSK01")
            fc.AdoObj_Seq.GetRs_SelectAll("M_利用者_個人", "[PK_利用者] = 'KYSK01'", "")
            Assert.Equal(1, fc.AdoObj_Seq.GetInt("サービス計画書_支援経過_回数"))
        Finally
            fc.Is居宅支援モード = mode
        End Try
    End Sub

End Class
