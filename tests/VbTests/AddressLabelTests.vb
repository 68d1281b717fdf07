Imports FCLib
Imports FirstCareV5

''' <summary>
''' 014's 宛名ラベル印刷 dialog (d宛名ラベル印刷) in サービス提供 mode, opened as c利用者_一覧 opens it, over two users
''' with visits of the own 訪問介護 office, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared mIsLabelDataAdded As Boolean

    ''' <summary>
    ''' The own office, AL_U1 (bills to 連絡先１, visits in May and June 2018) and AL_U2 (bills to themself, a visit
    ''' in May 2018).
    ''' </summary>
    Private Shared Sub AddLabelData()
        If mIsLabelDataAdded Then Return
        mIsLabelDataAdded = True
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF Then .Append()
            .SetString("自己_PK_事業所_11", "AL_J1")
            .Update()
        End With
        AddLabelUser("AL_U1", "山田", "太郎", "ﾔﾏﾀﾞ", "1", "山田一郎")
        AddLabelUser("AL_U2", "鈴木", "花子", "ｽｽﾞｷ", "", "鈴木次郎")
        AddVisit("AL_P1", "AL_U1", New Date(2018, 5, 5, 10, 0, 0))
        AddVisit("AL_P2", "AL_U1", New Date(2018, 6, 2, 10, 0, 0))
        AddVisit("AL_P3", "AL_U2", New Date(2018, 5, 7, 14, 0, 0))
    End Sub

    Private Shared Sub AddLabelUser(key As String, sei As String, mei As String, kana As String, 請求書住所区分 As String, 連絡先1 As String)
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", key)
            rec.SetString("姓", sei)
            rec.SetString("名", mei)
            rec.SetString("姓_ﾌﾘｶﾞﾅ", kana)
            rec.SetString("有効フラグ", "1")
            rec.SetString("種類11_訪問介護", "1")
            rec.SetString("住所_郵便番号", "160-0023")
            rec.SetString("住所_都道府県", "東京都")
            rec.SetString("住所_市区町村", "新宿区")
            rec.SetString("住所_その他", sei & "の家")
            rec.SetString("請求書住所区分", 請求書住所区分)
            rec.SetString("連絡先1_氏名", 連絡先1)
            rec.SetString("連絡先1_郵便番号", "150-0001")
            rec.SetString("連絡先1_都道府県", "東京都")
            rec.SetString("連絡先1_市区町村", "渋谷区")
            rec.SetString("連絡先1_住所", 連絡先1 & "の家")
        Next
    End Sub

    Private Shared Sub AddVisit(key As String, user As String, start As Date)
        For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_プラン_メイン", key)
            rec.SetString("FK_利用者", user)
            rec.SetString("FK_サービス事業所", "AL_J1")
            rec.SetString("対象_サービス種類", "11")
            rec.SetInt("ケアプラン_対象年月", start.Year * 100 + start.Month)
            rec.SetDate("サービス開始日時", start)
            rec.SetDate("サービス終了日時", start.AddHours(1))
        Next
    End Sub

    ''' <summary>Opens the dialog as its caller does (基準年月 May 2018, サービス提供 mode), runs test, closes it.</summary>
    Private Shared Sub WithLabelDialog(test As Action(Of d宛名ラベル印刷))
        AddLabelData()
        Dim was提供 As Boolean = fc.Isサービス提供モード
        Dim was基準年月 As Integer = mFirstCare_共通情報.Selected基準年月
        fc.Isサービス提供モード = True
        mFirstCare_共通情報.Selected基準年月 = 201805
        mCashManager.ReloadCashData(True)
        Dim dlg As New d宛名ラベル印刷
        Try
            dlg.Show()
            test(dlg)
        Finally
            dlg.Close()
            mFirstCare_共通情報.Selected基準年月 = was基準年月
            If Not was提供 Then fc.Is居宅支援モード = True
        End Try
    End Sub

    Private Shared Function ListedUsers(dlg As d宛名ラベル印刷) As String()
        Return dlg.DgvRiyosha.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("ClmName").Value)).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub AddressLabel_ListAndLabelsFollowTheAddressChoice()
        WithLabelDialog(
            Sub(dlg)
                dlg.btnSelect.PerformClick()     ' 全員にチェックを入れる

                dlg.RbtnRenrakusaki1.Checked = True
                Dim shown = dlg.DgvRiyosha.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.DataPropertyName).ToArray()
                Assert.Equal({"選択", "利用者名", "カナ名", "宛名_連絡先１", "郵便番号_連絡先１", "印刷住所_連絡先１"}, shown)
                dlg.OK_Button.PerformClick()
                Dim labels = DirectCast(dlg.GetResult()("印刷データ"), DataTable)
                Assert.Equal({"山田一郎　様|東京都渋谷区山田一郎の家", "鈴木次郎　様|東京都渋谷区鈴木次郎の家"},
                             labels.Rows.Cast(Of DataRow)().Select(Function(r) r("宛名").ToString & "|" & r("住所").ToString).OrderBy(Function(l) l).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub AddressLabel_ListsTheUsersWithVisitsInTheChosenMonth()
        WithLabelDialog(
            Sub(dlg)
                ' The dialog opens on 基準年月, where both users have visits.
                Assert.Equal(fc.d日付関係.和暦YM(New Date(2018, 5, 1), False), dlg.CmbKijunNengetsu.Text)
                Assert.Equal({"山田 太郎", "鈴木 花子"}, ListedUsers(dlg))

                Dim june = dlg.CmbKijunNengetsu.Items.Cast(Of Object)().First(Function(i) i.ToString = fc.d日付関係.和暦YM(New Date(2018, 6, 1), False))
                dlg.CmbKijunNengetsu.SelectedItem = june
                Assert.Equal({"山田 太郎"}, ListedUsers(dlg))
            End Sub)
    End Sub

End Class
