' Generates batches of recipients with plans for preventive day care (type 65) and preventive day
' rehabilitation (type 66). Each method makes one recipient per mix of reduction, support level
' and proration, and type 66 adds a facility class to the mix. Each recipient goes through the
' same fixed sequence: a name check, the basic record, the insured-person card, a provisional
' monthly record, then either a monthly-grid row for prorated mixes or a weekly row otherwise.
' Both methods share the ByRef counter passed by the caller, the field mFK_利用者_新規追加後, the staff
' record mデータ_職員 and an optional progress dialog whose bar is sized before the loops start.
Option Strict Off
Option Explicit On

Imports System.Linq
Imports FirstCareV5.c請求_基本
Imports FCLib.fc
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits Form

#Region "利用者・被保険者証作成時の担当者情報"
	'利用者連続登録時の、担当者

	'利用者連続登録時の作成直後の利用者を外部から参照 ※連続作成時
#End Region

    ''' <summary>
    ''' Builds up to 12 recipients (3 reductions × 2 support levels × 2 proration choices) and
    ''' writes every row through adoObj. Only the first office in i事業所情報List is read, so that array
    ''' needs at least one entry.
    ''' </summary>
    Private Sub create65_予防通所介護スケジュール(adoObj As cAdo, ByVal i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal i姓 As String, ByVal i姓_カナ As String, dlg As d請求計算_進行状況)

        ' Added to io利用者連続登録時の基数 once per created recipient, before that value goes to the card
        ' creation; starting from 0, the first three recipients get 13, 26 and 39.
        Dim 基数 As Integer = 13
        Dim i種類 As Integer = 65
        Dim サービス種類名称 = c請求_基本.Getサービス種類名称(i種類, en.Getサービス種類名称_オプション.番号つき, False)

        ' Empty string marks the "no reduction" and "no proration" choices; the arrays put it at
        ' index 0, so each loop runs the plain case first.
        Const S As String = ""

        '予防通所介護スケジュール

        Dim s要介護() As String = {S, "定超", "人欠"}
        Dim s１２() As String = {"１", "２"}

        Dim s利用者区分() As String = {"１", "２"}
        ' Aligned by index with s要介護, so reduction index 1 adds 超 and index 2 adds 欠 to the given
        ' name.
        Dim s超欠() As String = {S, "超", "欠"}

        Dim sその他() As String = {S, "日割"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' 2 × 3 × 2 = 12 matches the number of innermost passes, so the bar reaches its
            ' maximum exactly when no mix is skipped.
            dlg.Total利用者数 = s１２.Length * s要介護.Length * sその他.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        ' Sequence for weekly-row keys; it runs across all recipients in this call and advances
        ' only for non-prorated mixes.
        Dim i武蔵 As Integer = 0
        ' Every prorated recipient gets the same period, day 1 through day 1.
        Dim i開始日 = 1
        Dim i終了日 = 1

        ' Loop order is reduction, then support level, then proration; each cFor exposes its
        ' current position as _pInt処理中Index, which the name building reads at every level.
        Dim cFor要介護 As New cFor(Of String)(s要介護, cFor(Of String).en処理順.先頭から)
        For Each s減算 In cFor要介護
            Dim cFor１２ As New cFor(Of String)(s１２, cFor(Of String).en処理順.先頭から)
            For Each s要 In cFor１２
                Dim cForその他 As New cFor(Of String)(sその他, cFor(Of String).en処理順.先頭から)
                For Each s日割 In cForその他

                    Dim s利用者区分___ As String = ""

                    Dim s利用者名_カナ_ As String = ""
                    ' The kana name encodes each loop position as a digit; reduction 1, level 0
                    ' and proration 1 give ﾋ1ｹﾞﾝ1ｶ0.
                    s利用者名_カナ_ &= "ﾋ" & Format(cForその他._pInt処理中Index, "0")

                    s利用者名_カナ_ &= "ｹﾞﾝ" & cFor要介護._pInt処理中Index

                    s利用者名_カナ_ &= "ｶ" & cFor１２._pInt処理中Index

                    ' For the same example, level 0 gives １, proration adds 日 and reduction adds
                    ' 超, so 名 becomes １日超; a plain mix gives just １ or ２.
                    s利用者区分___ &= s利用者区分(cFor１２._pInt処理中Index)

                    ' The inline array is indexed by the proration position, so it yields 日 only
                    ' at index 1, the one place where s日割 is non-empty.
                    If S <> s日割 Then s利用者区分___ &= {S, "日"}(cForその他._pInt処理中Index)
                    If S <> s減算 Then s利用者区分___ &= s超欠(cFor要介護._pInt処理中Index)

                    '作成済みの名前は使わない
                    Dim m利用者 As cデータ_利用者_基本 = Nothing
                    ' A recipient name that already exists under this surname is not created
                    ' again; the Else branch asserts and skips this mix instead.
                    If find利用者By氏名(i姓, s利用者区分___) Is Nothing Then
                        m利用者 = New cデータ_利用者_基本
                        With m利用者
                            .姓 = i姓
                            .名 = s利用者区分___
                            .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                            .名_ﾌﾘｶﾞﾅ = s利用者名_カナ_
                            .性別 = "女性"
                            .生年月日 = DateJp.CDate("昭和5年6月1日")
                            .担当者コード_利用者 = mデータ_職員.SyokuinCode
                            .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                        End With

                        Call s_create利用者基本情報(adoObj, m利用者)

                        ' The counter is raised before the card is created, so the card receives
                        ' the new value; a skipped mix leaves it unchanged.
                        io利用者連続登録時の基数 += 基数
                        ' The care level passed to the card is 要支援１ or 要支援２, taken from the
                        ' support-level loop.
                        s_create被保険者証情報(adoObj, m利用者.PK_利用者, False, "要支援" & s要, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

                        ' Overwritten on each creation, so after the loops it holds the last
                        ' recipient made in this call.
                        mFK_利用者_新規追加後 = m利用者.PK_利用者


                        If dlg IsNot Nothing Then
                            With dlg
                                ' Stepping past Maximum would make the ProgressBar throw, so the
                                ' bar stops there and the assert flags that more recipients were
                                ' made than the total computed above.
                                If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                    fc._Assert(False, "利用者カウンタ オーバー？")
                                Else
                                    .pbar進行状況.Value += 1
                                End If
                                .Refresh()
                                .lblMsg.Text = サービス種類名称 & "　" & m利用者.姓 & " " & m利用者.名 & " を作成中..."
                                .lblMsg.Refresh()
                                fc._DoEvents()
                            End With
                        End If

                    Else
                        fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & s利用者区分___)
                        Continue For
                    End If


                    ' Every created recipient gets one provisional monthly record for i作成年月. Its
                    ' key joins the recipient key, i作成年月 and 0 with underscores, and the grid or
                    ' weekly row below points at it.
                    Dim m請求 As New c請求_月単位情報(m利用者.PK_利用者, i作成年月)
                    With m請求
                        .PK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                        .XX_状態 = "暫定"
                        .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                        .ケアプラン_担当者名 = mデータ_職員.氏名
                        .ケアプラン_専門員番号 = mデータ_職員.SenmonCode


                        ' Only prorated mixes set the type-65 proration flag on the monthly
                        ' record, with the same day-1 period.
                        If s日割 <> S Then
                            .対象_65_給付単位_日割有無 = True
                            .対象_65_給付単位_日割1_開始日 = i開始日
                            .対象_65_給付単位_日割1_終了日 = i終了日
                        End If

                        For Each ado In New SelectAppend("T_予定管理_月単位情報", adoObj)
                            ado.Append()
                            .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                        Next
                    End With


                    ' Prorated mixes get a dated row in the monthly grid; the others get a
                    ' weekday-pattern row in the weekly table instead.
                    If s日割 <> S Then

                        Dim m月間給付_NEW = New c月間DB_データ

                        With m月間給付_NEW
                            .更新キー = Guid.NewGuid.ToString
                            .FK_XXメイン = m請求.PK_XXメイン
                            .FK_利用者 = m利用者.PK_利用者
                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_介護予防通所介護_サービス提供体制強化加算
                            .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防通所介護_介護職員処遇改善加算

                            .対象_サービス種類 = サービス種類名称
                            .対象_XX_日割開始日 = i開始日
                            .対象_XX_日割終了日 = i終了日

                            .対象_6X_運動器機能 = cVal._1なし()
                            .対象_6X_栄養改善 = cVal._1なし()
                            .対象_6X_口腔機能向上 = cVal._1なし()
                            .対象_65_生活機能向上グループ活動加算 = cVal._1なし()
                            .対象_6X_事業所評価 = cVal._1なし()
                            .対象_6X_選択的サービス複数実施加算 = cVal._1なし()


                            ' Two-hour slot from 9:00 on the first day of the target month.
                            .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(i作成年月)) & " 9:00")
                            .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                            ' The code name is built from the same parts as the recipient; level ２
                            ' with 人欠 gives 予防通所介護２・人欠・日割, which the lookup below resolves for the
                            ' target month.
                            .対象_サービスコード名称 = "予防通所介護" & s要
                            If s減算 <> S Then .対象_サービスコード名称 &= "・" & s減算

                            .対象_サービスコード名称 &= "・日割"
                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)

                            ' A failed lookup only asserts; the row is still saved with an empty
                            ' code.
                            If .対象_サービスコード = "" Then
                                fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                            End If

                            ' One row is appended, filled from the grid object and committed with
                            ' Update.
                            For Each ado In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                ado.Append()
                                m月間給付_NEW.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン)
                                ado.Update()
                            Next
                        End With

                    Else

                        Dim s週間給付 = New c週間DB_データ

                        With s週間給付
                            ._対象年月 = i作成年月

                            .更新キー = Guid.NewGuid.ToString

                            ' Incremented before the key is built, so the first weekly row in a
                            ' call gets 0001.
                            i武蔵 += 1
                            .FK_利用者 = m利用者.PK_利用者
                            .FK_プラン_メイン = m請求.PK_XXメイン
                            ' Key is the monthly key plus the four-digit sequence; the third
                            ' weekly row in a call ends in _0003.
                            .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(i武蔵, "0000")

                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_介護予防通所介護_サービス提供体制強化加算
                            .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防通所介護_介護職員処遇改善加算

                            .対象_6X_運動器機能 = cVal._1なし()
                            .対象_6X_栄養改善 = cVal._1なし()
                            .対象_6X_口腔機能向上 = cVal._1なし()
                            .対象_65_生活機能向上グループ活動加算 = cVal._1なし()
                            .対象_6X_事業所評価 = cVal._1なし()
                            .対象_6X_選択的サービス複数実施加算 = cVal._1なし()

                            .対象_サービス種類 = サービス種類名称

                            Dim m日間給付_名称 = "予防通所介護" & s要
                            Dim m日間給付_名称_その他 = ""
                            If s減算 <> S Then m日間給付_名称_その他 &= "・" & s減算

                            Dim i介護月間給付_順位 = 0

                            .対象_曜日 = "月曜日"
                            ' Weekly rows carry a weekday plus a time of day; the fixed far-future
                            ' date only anchors the 9:00 start and the 120-minute length.
                            .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                            .サービス終了日時 = DateAdd(DateInterval.Minute, 120, .サービス開始日時)
                            ' Without the 日割 suffix, giving names such as 予防通所介護１ or 予防通所介護１・定超.
                            .対象_サービスコード名称 = m日間給付_名称 & m日間給付_名称_その他
                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)

                            If .対象_サービスコード = "" Then
                                fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                            End If

                            For Each ado In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                ado.Append()
                                s週間給付.SaveData_Ado(ado)
                                ado.Update()
                            Next
                        End With

                    End If

                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Follows the same sequence as the type-65 builder with an outer facility-class loop, giving
    ''' up to 2 × 2 × 3 × 2 = 24 recipients. The facility position also selects the office from
    ''' i事業所情報List, so that array needs at least two entries.
    ''' </summary>
    Private Sub create66_予防通所リハスケジュール(adoObj As cAdo, ByVal i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal i姓 As String, ByVal i姓_カナ As String, dlg As d請求計算_進行状況)

        Dim 基数 As Integer = 13
        Dim i種類 As Integer = 66
        Dim サービス種類名称 = c請求_基本.Getサービス種類名称(i種類, en.Getサービス種類名称_オプション.番号つき, False)

        Const S As String = ""

        '予防通所リハスケジュール

        Dim s施設区分() As String = {"１", "２"}
        Dim s要介護() As String = {S, "定超", "人欠"}
        Dim s１２() As String = {"１", "２"}

        ' Facility-class prefix for the given name: index 0 gives 病 and index 1 gives 老.
        Dim s病老() As String = {"病", "老"}
        ' Two-digit tag put into the kana name by facility position.
        Dim s時刻() As String = {"11", "12"}
        Dim s利用者区分() As String = {"１", "２"}
        Dim s超欠() As String = {S, "超", "欠"}

        Dim sその他() As String = {S, "日割"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' 2 × 2 × 3 × 2 = 24, one step per innermost pass.
            dlg.Total利用者数 = s施設区分.Length * s１２.Length * s要介護.Length * sその他.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        Dim i武蔵 As Integer = 0
        Dim i開始日 = 1
        Dim i終了日 = 1

        Dim cFor施設 As New cFor(Of String)(s施設区分, cFor(Of String).en処理順.先頭から)
        For Each s施設 In cFor施設
            Dim cFor要介護 As New cFor(Of String)(s要介護, cFor(Of String).en処理順.先頭から)
            For Each s減算 In cFor要介護
                Dim cFor１２ As New cFor(Of String)(s１２, cFor(Of String).en処理順.先頭から)
                For Each s要 In cFor１２
                    Dim cForその他 As New cFor(Of String)(sその他, cFor(Of String).en処理順.先頭から)
                    For Each s日割 In cForその他

                        Dim s利用者区分___ As String = ""
                        Dim s利用者名_カナ_ As String = ""
                        s利用者名_カナ_ &= "ﾋ" & cForその他._pInt処理中Index
                        s利用者名_カナ_ &= "ｹﾞﾝ" & cFor要介護._pInt処理中Index
                        ' Kana example: facility 1, reduction 2, level 1 and no proration give
                        ' ﾋ0ｹﾞﾝ212ｶ1.
                        s利用者名_カナ_ &= s時刻(cFor施設._pInt処理中Index)

                        s利用者名_カナ_ &= "ｶ" & cFor１２._pInt処理中Index

                        ' The given name for that example is 老２欠, so names stay distinct across
                        ' facility classes under the same surname.
                        s利用者区分___ &= s病老(cFor施設._pInt処理中Index)

                        s利用者区分___ &=
                            s利用者区分(cFor１２._pInt処理中Index)

                        If S <> s日割 Then s利用者区分___ &= {S, "日"}(cForその他._pInt処理中Index)
                        If S <> s減算 Then s利用者区分___ &= s超欠(cFor要介護._pInt処理中Index)

                        '作成済みの名前は使わない
                        Dim m利用者 As cデータ_利用者_基本 = Nothing
                        ' A name already present under i姓 is not created again; the Else branch
                        ' asserts and skips the mix, so no counter, monthly or plan rows are
                        ' written for it.
                        If find利用者By氏名(i姓, s利用者区分___) Is Nothing Then
                            m利用者 = New cデータ_利用者_基本
                            With m利用者
                                .姓 = i姓
                                .名 = s利用者区分___
                                .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                .名_ﾌﾘｶﾞﾅ = s利用者名_カナ_
                                .性別 = "女性"
                                .生年月日 = DateJp.CDate("昭和5年6月1日")
                                .担当者コード_利用者 = mデータ_職員.SyokuinCode
                                .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                            End With

                            Call s_create利用者基本情報(adoObj, m利用者)

                            ' Uses the shared counter the same way as the type-65 builder, raised
                            ' before the card is created.
                            io利用者連続登録時の基数 += 基数
                            s_create被保険者証情報(adoObj, m利用者.PK_利用者, False, "要支援" & s要, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

                            mFK_利用者_新規追加後 = m利用者.PK_利用者


                            If dlg IsNot Nothing Then
                                With dlg
                                    If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                        fc._Assert(False, "利用者カウンタ オーバー？")
                                    Else
                                        .pbar進行状況.Value += 1
                                    End If
                                    .Refresh()
                                    .lblMsg.Text = サービス種類名称 & "　" & m利用者.姓 & " " & m利用者.名 & " を作成中..."
                                    .lblMsg.Refresh()
                                    fc._DoEvents()
                                End With
                            End If

                        Else
                            fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & s利用者区分___)
                            Continue For
                        End If


                        Dim m請求 As New c請求_月単位情報(m利用者.PK_利用者, i作成年月)
                        With m請求
                            .PK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                            .XX_状態 = "暫定"

                            .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                            .ケアプラン_担当者名 = mデータ_職員.氏名
                            .ケアプラン_専門員番号 = mデータ_職員.SenmonCode


                            ' Here the type-66 proration fields are set, not the type-65 ones.
                            If s日割 <> S Then
                                .対象_66_給付単位_日割有無 = True
                                .対象_66_給付単位_日割1_開始日 = i開始日
                                .対象_66_給付単位_日割1_終了日 = i終了日
                            End If

                            For Each ado In New SelectAppend("T_予定管理_月単位情報", adoObj)
                                ado.Append()
                                .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                            Next
                        End With
                        ' Same split as type 65: prorated mixes get a monthly-grid row, the others
                        ' a weekly row.
                        If s日割 <> S Then

                            Dim m月間給付_NEW = New c月間DB_データ

                            With m月間給付_NEW
                                .更新キー = Guid.NewGuid.ToString
                                .FK_XXメイン = m請求.PK_XXメイン
                                .FK_利用者 = m利用者.PK_利用者
                                ' The office follows the facility position, so facility class ２
                                ' uses the second entry of i事業所情報List.
                                .FK_サービス事業所 = i事業所情報List(cFor施設._pInt処理中Index).PK_サービス事業者

                                .対象_XX_サービス提供体制強化加算 = i事業所情報List(cFor施設._pInt処理中Index).詳細_介護予防通所リハ_サービス提供体制強化加算
                                .対象_XX_介護職員処遇改善加算 = i事業所情報List(cFor施設._pInt処理中Index).詳細_介護予防通所リハ_介護職員処遇改善加算

                                .対象_サービス種類 = サービス種類名称
                                .対象_XX_日割開始日 = i開始日
                                .対象_XX_日割終了日 = i終了日

                                ' Five addition flags are set here; the group-activity flag used
                                ' for type 65 is not set.
                                .対象_6X_運動器機能 = cVal._1なし()
                                .対象_6X_栄養改善 = cVal._1なし()
                                .対象_6X_口腔機能向上 = cVal._1なし()
                                .対象_6X_事業所評価 = cVal._1なし()
                                .対象_6X_選択的サービス複数実施加算 = cVal._1なし()

                                .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(i作成年月)) & " 9:00")
                                .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                                ' Facility ２, level １ and 定超 give 予防通所リハビリ２１・定超・日割.
                                .対象_サービスコード名称 = "予防通所リハビリ" & s施設 & s要
                                If s減算 <> S Then .対象_サービスコード名称 &= "・" & s減算

                                .対象_サービスコード名称 &= "・日割"
                                .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)

                                If .対象_サービスコード = "" Then
                                    fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                End If

                                For Each ado In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                    ado.Append()
                                    m月間給付_NEW.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン)
                                    ado.Update()
                                Next
                            End With

                        Else

                            Dim s週間給付 = New c週間DB_データ

                            With s週間給付
                                ._対象年月 = i作成年月

                                .更新キー = Guid.NewGuid.ToString

                                ' The sequence is shared across all facility classes in this call.
                                i武蔵 += 1
                                .FK_利用者 = m利用者.PK_利用者
                                .FK_プラン_メイン = m請求.PK_XXメイン
                                .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(i武蔵, "0000")

                                .FK_サービス事業所 = i事業所情報List(cFor施設._pInt処理中Index).PK_サービス事業者
                                .対象_XX_サービス提供体制強化加算 = i事業所情報List(cFor施設._pInt処理中Index).詳細_介護予防通所リハ_サービス提供体制強化加算
                                .対象_XX_介護職員処遇改善加算 = i事業所情報List(cFor施設._pInt処理中Index).詳細_介護予防通所リハ_介護職員処遇改善加算

                                .対象_6X_運動器機能 = cVal._1なし()
                                .対象_6X_栄養改善 = cVal._1なし()
                                .対象_6X_口腔機能向上 = cVal._1なし()
                                .対象_6X_事業所評価 = cVal._1なし()
                                .対象_6X_選択的サービス複数実施加算 = cVal._1なし()

                                .対象_サービス種類 = サービス種類名称

                                ' Same parts without 日割, giving names such as 予防通所リハビリ１２・人欠.
                                Dim m日間給付_名称 = "予防通所リハビリ" & s施設 & s要
                                Dim m日間給付_名称_その他 = ""
                                If s減算 <> S Then m日間給付_名称_その他 &= "・" & s減算

                                Dim i介護月間給付_順位 = 0

                                .対象_曜日 = "月曜日"
                                .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                                .サービス終了日時 = DateAdd(DateInterval.Minute, 120, .サービス開始日時)
                                .対象_サービスコード名称 = m日間給付_名称 & m日間給付_名称_その他
                                .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)

                                ' As with the grid row, an empty code only asserts and the weekly
                                ' row is still saved.
                                If .対象_サービスコード = "" Then
                                    fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                End If

                                For Each ado In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                    ado.Append()
                                    s週間給付.SaveData_Ado(ado)
                                    ado.Update()
                                Next
                            End With

                        End If

                    Next
                Next
            Next
        Next

    End Sub

End Class
