' Generates a batch of sample users for service type 76. It makes one user per accepted
' combination of care level, fee class, visit time, nurse qualification and prorate option, and
' writes each user's base record, insurance card, monthly plan header and one schedule row. The
' method walks nested cFor loops and skips combinations that are not separate codes. It builds a
' unique given name from the combination and a kana string from the loop indices. Records are
' written in a fixed order: the user first, then the plan header whose key the schedule row
' references. Prorated combinations get a monthly row, the rest a weekly row, and an optional
' progress dialog advances once per created user.
Option Strict Off
Option Explicit On

Imports FCLib
Imports System.Windows.Forms
Imports VBExcel

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' io利用者連続登録時の基数 is raised before each insurance card is created, so the caller receives the
    ''' value used for the last user. i事業所情報List must hold at least one entry because only element 0
    ''' is read. dlg may be Nothing.
    ''' </summary>
    Private Sub create76_定期巡回スケジュール(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, ByVal i事業所情報List() As cデータ_登録_事業所,
                                         ByRef io利用者連続登録時の基数 As Integer,
                                         ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                                         ByVal i姓 As String,
                                         ByVal i姓_カナ As String,
                                         ByVal dlg As d請求計算_進行状況)


        ' The first five arrays are the loop axes. The *_2 arrays are parallel lookups indexed by
        ' the 人数 position, so they must stay as long as str人数.
        Dim str人数() As String = {"１", "２", "３", "４", "５"}
        Dim str回数() As String = {"Ⅰ", "Ⅱ"}
        Dim str時間() As String = {"", "１", "２"}
        Dim str資格() As String = {"", "准看"}
        Dim str終日() As String = {"", "日割"}
        Dim str人数_2() As String = {"１", "２", "３", "４", "５"}
        Dim str回数_2() As String = {"11", "12", "13", "14", "15"}
        Dim str時間_2() As String = {"Ⅰ", "Ⅱ"}
        Dim str資格_2() As String = {"", "１", "２"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' The maximum is the full product before any skips, 5×2×3×2×2 = 120, while only 40
            ' users are created.
            dlg.Total利用者数 = str人数.Length * str回数.Length * str時間.Length * str終日.Length * str資格.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        Dim サービス種類_int As Integer = 76 '定巡型随時対応 1
        Dim サービス種類Name As String = c請求_基本.Getサービス種類名称(サービス種類_int, en.Getサービス種類名称_オプション.番号つき, False)

        ' Added per created user, so a base of 100 becomes 113, 126, 139 for three users.
        Dim i As Integer = 13 '登録間隔
        Dim intカウンタ介護_ta As Integer = 0

        ' Prorated rows span day 1 to day 1, used by both the plan header and the monthly row.
        Dim day開始 As Integer = 1
        Dim day終了 As Integer = 1

        Dim _人数 As cFor(Of String) = New cFor(Of String)(str人数, cFor(Of String).en処理順.先頭から)
        For Each 人数 As String In _人数
            Dim _回数 As New cFor(Of String)(str回数, cFor(Of String).en処理順.先頭から)
            For Each 回数 As String In _回数
                Dim _終日 As New cFor(Of String)(str終日, cFor(Of String).en処理順.先頭から)
                For Each 終日 As String In _終日
                    Dim _時間 As New cFor(Of String)(str時間, cFor(Of String).en処理順.先頭から)
                    For Each 時間 As String In _時間
                        '49サービスと重複している
                        If 回数 = "Ⅱ" Then
                            If 時間 = "" Then
                            Else
                                Continue For
                            End If
                        ElseIf 回数 = "Ⅰ" AndAlso 時間 = "" Then
                            Continue For
                        End If
                        Dim _資格 As New cFor(Of String)(str資格, cFor(Of String).en処理順.先頭から)
                        For Each 資格 As String In _資格
                            ' The 准看 qualification is kept only with time ２, so Ⅰ２ yields a plain
                            ' user and a 准 user. That makes 4 users per level and option, and
                            ' 5×2×4 = 40 in all.
                            If 資格 <> "" Then
                                If 時間 = "２" Then
                                Else
                                    Continue For
                                End If
                            End If

                            Dim strサービス名称 As String = ""
                            Dim str手順 As String = ""
                            ' The kana string encodes the loop positions. For example, 日割 at index
                            ' 1, Ⅰ at 0, time ２ at 2, level index 2 and 准看 at 1 give
                            ' "ﾋ1ｶ0ｻ2ｶ13ｼﾞｭﾝ1".
                            str手順 = str手順 & "ﾋ" & _終日._pInt処理中Index
                            str手順 = str手順 & "ｶ" & _回数._pInt処理中Index
                            str手順 = str手順 & "ｻ" & _時間._pInt処理中Index
                            str手順 = str手順 & "ｶ" & str回数_2(_人数._pInt処理中Index)
                            str手順 = str手順 & "ｼﾞｭﾝ" & _資格._pInt処理中Index
                            ' The same combination yields the given name "３日Ⅰ２准": level, "日" when
                            ' prorated, fee class, time, then "准".
                            strサービス名称 = strサービス名称 & str人数_2(_人数._pInt処理中Index)
                            If "" <> 終日 Then strサービス名称 = strサービス名称 & {"", "日"}(_終日._pInt処理中Index)
                            If "" <> 回数 Then strサービス名称 = strサービス名称 & 回数
                            If "" <> 時間 Then strサービス名称 = strサービス名称 & 時間
                            If "" <> 資格 Then strサービス名称 = strサービス名称 & "准"

                            Dim bUP利用者 As cデータ_利用者_基本 = Nothing
                            ' The surname plus the generated name acts as the duplicate key. An
                            ' existing match asserts and skips every record for that combination.
                            If Me.find利用者By氏名(i姓, strサービス名称) Is Nothing Then
                                bUP利用者 = New cデータ_利用者_基本
                                With bUP利用者
                                    .姓 = i姓
                                    .名 = strサービス名称
                                    .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                    .名_ﾌﾘｶﾞﾅ = str手順
                                    .性別 = "女性"
                                    .生年月日 = DateJp.CDate("昭和5年6月1日")
                                    .担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
                                    ' The service start is set to the month before the creation
                                    ' month, taken from its first day.
                                    .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                                End With
                                Me.s_create利用者基本情報(adoObj, bUP利用者)

                                ' The base is incremented before the card call, so even the first
                                ' user receives base + 13.
                                io利用者連続登録時の基数 += i

                                Me.s_create被保険者証情報(adoObj, bUP利用者.PK_利用者, False, "要介護" & 人数, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

                                ' Keeps the key of the most recently created user.
                                Me.mFK_利用者_新規追加後 = bUP利用者.PK_利用者

                                If dlg IsNot Nothing Then
                                    With dlg
                                        ' Guards the bar against exceeding its maximum instead of
                                        ' letting the Value assignment fail.
                                        If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                            fc._Assert(False, "利用者カウンタ オーバー？")
                                        Else
                                            .pbar進行状況.Value += 1
                                        End If
                                        .Refresh()
                                        .lblMsg.Text = サービス種類Name & "　" & bUP利用者.姓 & " " & bUP利用者.名 & " を作成中..."
                                        .lblMsg.Refresh()
                                        fc._DoEvents()
                                    End With
                                End If
                            Else
                                fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & strサービス名称)
                                Continue For
                            End If

                            ' The plan header has to exist before the schedule row, since the row
                            ' takes its key as a foreign key.
                            Dim b請求月単位 As New c請求_月単位情報(bUP利用者.PK_利用者, i作成年月) '初期設定(pkプランのために必要)
                            With b請求月単位
                                ' The header key has the form "<user key>_<年月>_0", and the monthly
                                ' and weekly rows copy it.
                                .PK_XXメイン = bUP利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                                .XX_状態 = "暫定"
                                .ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
                                .ケアプラン_担当者名 = Me.mデータ_職員.氏名
                                .ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode
                                ' Only prorated combinations flag the header as prorated, with the
                                ' day range 1–1.
                                If "" <> 終日 Then
                                    .対象_76_給付単位_日割有無 = True
                                    .対象_76_給付単位_日割1_開始日 = day開始
                                    .対象_76_給付単位_日割1_終了日 = day終了
                                End If
                                For Each ado In New SelectAppend("T_予定管理_月単位情報", adoObj)
                                    ado.Append()
                                    b請求月単位.SaveData_Ado(adoObj, en.プランまたは実績.プラン)
                                Next
                            End With

                            ' Prorated combinations become a monthly row with concrete dates. The
                            ' others become a weekly row keyed by weekday.
                            If 終日 <> "" Then
                                '月間
                                Dim m月間 As New c月間DB_データ
                                With m月間
                                    .更新キー = System.Guid.NewGuid.ToString
                                    .FK_XXメイン = b請求月単位.PK_XXメイン
                                    .FK_利用者 = bUP利用者.PK_利用者
                                    ' Only the first office supplies the provider key and both
                                    ' add-on settings.
                                    .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                                    .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算
                                    .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算
                                    .対象_サービス種類 = サービス種類Name
                                    .対象_XX_日割開始日 = day開始
                                    .対象_XX_日割終了日 = day終了
                                    ' The fee class defaults to Ⅰ１. Time ２ switches it to Ⅰ２ with
                                    ' nursing and a registered nurse, or a practical nurse for 准看,
                                    ' and Ⅱ selects the Ⅱ class.
                                    .対象_76_訪問介護看護_訪問介護看護費区分 = "1.Ⅰ１"
                                    .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.定期巡回随時訪問介護看護サービス種別.定期巡回, True)
                                    .対象_76_訪問介護看護_看護サービス = False
                                    If 時間 = "２" Then
                                        .対象_76_訪問介護看護_訪問介護看護費区分 = "2.Ⅰ２"
                                        .対象_76_訪問介護看護_看護サービス = True
                                        .対象_76_訪問介護看護_資格者区分 = "00.正看護師"
                                        If 資格 <> "" Then
                                            .サービス開始日時 = DateJp.CDate("2099-01-01 11:00")
                                            .対象_76_訪問介護看護_資格者区分 = "01.准看護師"
                                        End If
                                    ElseIf 回数 = "Ⅱ" Then
                                        .対象_76_訪問介護看護_訪問介護看護費区分 = "3.Ⅱ"
                                    End If

                                    ' The start is the creation month on the prorate start day at
                                    ' 9:00, so day 1 gives the 1st at 9:00, ending two hours
                                    ' later.
                                    .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, .対象_XX_日割開始日)) & " 9:00")
                                    .サービス終了日時 = DateAdd(DateInterval.Hour, +2, .サービス開始日時)
                                    ' The name must match the code table. For example, Ⅰ, ２, level
                                    ' ３ and 准看 give "定期巡回随時Ⅰ２３・准看・日割".
                                    .対象_サービスコード名称 = "定期巡回随時" & 回数 & 時間 & 人数
                                    If "" <> 資格 Then .対象_サービスコード名称 &= "・" & 資格
                                    .対象_サービスコード名称 &= "・日割"

                                    ' The code is looked up from that name, the first day of the
                                    ' creation month and the numeric service type.
                                    .対象_サービスコード =
                                        Ver4対応_サービスコード.Getサービス名称からサービスコード(
                                            fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                            fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                    ' A failed lookup only asserts, and the row is still saved
                                    ' with an empty code.
                                    If .対象_サービスコード = "" Then
                                        fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                    End If

                                    ' Appends one row to T_予定管理_居宅月間, fills it as plan data and
                                    ' commits it.
                                    For Each ado In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                        ado.Append()
                                        m月間.SaveData_Ado(ado, en.プランまたは実績.プラン)
                                        ado.Update()
                                    Next
                                End With
                            Else
                                '週間
                                Dim w週間 As New c週間DB_データ
                                With w週間
                                    ._対象年月 = i作成年月
                                    .更新キー = System.Guid.NewGuid.ToString
                                    ' The counter spans every weekly row of the run, so the key
                                    ' suffix keeps rising across users, for example "_0003" for
                                    ' the third weekly row.
                                    intカウンタ介護_ta += 1
                                    .FK_利用者 = bUP利用者.PK_利用者
                                    .FK_プラン_メイン = b請求月単位.PK_XXメイン
                                    .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(intカウンタ介護_ta, "0000")
                                    .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                                    .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算
                                    .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算
                                    .対象_サービス種類 = サービス種類Name
                                    Dim strコード名称 As String = "定期巡回随時" & 回数 & 時間 & 人数
                                    Dim str別 As String = ""
                                    If "" <> 資格 Then str別 = str別 & "・" & 資格
                                    ' The weekday separates the variants: Monday for Ⅰ１, Tuesday
                                    ' for Ⅰ２ (including 准看), Wednesday for Ⅱ.
                                    .対象_曜日 = "月曜日"
                                    If 時間 = "２" Then
                                        .対象_曜日 = "火曜日"
                                    ElseIf 回数 = "Ⅱ" Then
                                        .対象_曜日 = "水曜日"
                                    End If
                                    ' Visits start at 9:00, or at 11:00 for the 准看 variant, and
                                    ' last 60 minutes.
                                    .サービス開始日時 = DateJp.CDate("2099-01-01 9:00")
                                    .対象_76_訪問介護看護_訪問介護看護費区分 = "1.Ⅰ１"
                                    .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.定期巡回随時訪問介護看護サービス種別.定期巡回, True)
                                    .対象_76_訪問介護看護_看護サービス = False '76_訪問介護看護
                                    If 時間 = "２" Then
                                        .対象_76_訪問介護看護_訪問介護看護費区分 = "2.Ⅰ２"
                                        .対象_76_訪問介護看護_看護サービス = True '76_訪問介護看護
                                        .対象_76_訪問介護看護_資格者区分 = "00.正看護師"
                                        If 資格 <> "" Then
                                            .サービス開始日時 = DateJp.CDate("2099-01-01 11:00")
                                            .対象_76_訪問介護看護_資格者区分 = "01.准看護師"
                                        End If
                                    ElseIf 回数 = "Ⅱ" Then
                                        .対象_76_訪問介護看護_訪問介護看護費区分 = "3.Ⅱ"
                                    End If

                                    .サービス終了日時 = DateAdd(DateInterval.Minute, +60, .サービス開始日時)
                                    ' Weekly names carry no "・日割" suffix. For example, Ⅱ with
                                    ' level １ gives "定期巡回随時Ⅱ１".
                                    .対象_サービスコード名称 = strコード名称 & str別
                                    .対象_サービスコード =
                                        Ver4対応_サービスコード.Getサービス名称からサービスコード(
                                            fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                            fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                    If .対象_サービスコード = "" Then
                                        fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                    End If
                                    ' Appends one row to T_予定管理_居宅週間, fills it from w週間 and
                                    ' commits it.
                                    For Each ado In New SelectAppend("T_予定管理_居宅週間", adoObj)
                                        ado.Append()
                                        w週間.SaveData_Ado(ado)
                                        ado.Update()
                                    Next
                                End With
                            End If

                        Next
                    Next

                Next
            Next
        Next
    End Sub

End Class
