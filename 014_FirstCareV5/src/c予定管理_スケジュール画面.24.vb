' Creates the current month's plan for the selected user by carrying over the previous month's
' schedules where the rules allow it. First it finds the previous month's plan, or its results
' record when one exists, and probes each category: ordinary weekly rows, community-support
' (A-kind) weekly rows, out-of-insurance (99) rows, equipment (17/67) and night (71) monthly rows.
' While probing it checks care-level, insurer, public-funding and service-code changes, and these
' checks set the per-category copy flags and can show warnings. The flags feed dlgプランの新規作成, and
' the user's choices decide which rows are loaded and adjusted for the new month. Under a DB lock
' it deletes any existing weekly, monthly and main rows for the new key. It then builds a fresh
' c請求_月単位情報 and places the copied lists on m請求計算情報 with IsLoad cleared. The function returns the
' new month unit, or Nothing when an exception rolls the lock back.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits FirstCareV5.c画面_基本

    ''' <summary>
    ''' 新しい当月プランを作成する
    ''' </summary>
    ''' <remarks></remarks>
    Private Function createプラン_メイン() As FirstCareV5.c請求_月単位情報
        Dim co As FCLib.cAdo
        Dim c医療複写 As c医療_前月からのスケジュール複写Manager
        Dim c福祉用具複写 As c福祉用具_前月からのスケジュール複写Manager
        Dim cash利用者 As cCashRiyosya
        Dim 枝番 As Integer
        Dim 除外通所事業所List As List(Of String)
        ' Set True only after every step inside the Try succeeds; the Finally block uses it to
        ' choose between committing the lock and cancelling it.
        Dim f成功 As Boolean = False
        Dim f前月と今月の要介護度が一致 As Boolean
        Dim f複写確認を表示 As Boolean
        Dim a前月には緊急時訪問看護加算看護のみの算定はない As Boolean
        Dim 編集中月単位 As c請求_月単位情報
        Dim key今月 As String
        Dim key前月_旧式 As String
        ' Stays Nothing unless the locked section completes, so callers get Nothing on any
        ' failure.
        Dim ret As c請求_月単位情報 = Nothing

        ' The four pre* flags start False and become True only when the matching previous-month
        ' data is found; later checks and the dialog can turn them off again.
        Dim pre週間スケジュール_ローカルフラグ As Boolean = False
        Dim pre福祉用具スケジュール_ローカルフラグ As Boolean = False
        Dim pre夜間基本スケジュール_ローカルフラグ As Boolean = False
        Dim pre保険外スケジュール_ローカルフラグ As Boolean = False
        ' Starts True and is cleared by any failed community-support check; at the weekly load
        ' below, a False value drops every A-kind row from the copy.
        Dim 前月からの複写ボタン表示するフラグ As Boolean = True

        Dim keyフォルダー As String
        Dim where_前月の週間 As String
        Dim where_前月の夜間 As String
        Dim where_前月の福祉用具 As String
        Dim 担当者コード As String
        Dim 担当者名 As String
        Dim 専門員番号 As String
        Dim 複写週間List As List(Of c週間DB_データ)
        Dim f前月福祉用具月末あり As Boolean
        Dim keyエレメント_ As String
        Dim keyタイトル_ As String

        ' The month start of the billing month is stepped back one month; for a May billing month,
        ' 前月 is April 1 and 前月末 is April 30.
        Dim 前月 As Date = fc.d日付関係.月初(m請求計算情報.請求年月_月初)
        前月 = fc.d日付関係.翌月または前月(前月, -1)
        Dim 前月末 As Date = fc.d日付関係.月末(前月)

        Dim str備考 As String
        Dim 前月_e予定TypeBy月単位情報かどうか As en.プランまたは実績
        Dim table_前月 As String
        Dim key前月 As String
        Dim 夜間月間List As List(Of c月間DB_データ)
        Dim 複写月間List As List(Of c月間DB_データ)
        ' Holds one flag per previous-month self-pay priority entry, recording whether some copied
        ' row still uses that office and service kind.
        Dim f自費優先有効() As Boolean
        Dim 前月_年月Int As Integer = fc.d日付関係.西暦YM_Int(前月)

        ' Sequential read connection for the probing phase; it is replaced by the lock connection
        ' before anything is deleted.
        co = fc.AdoObj_Seq

        keyフォルダー = ""

        編集中月単位 = c請求_月単位情報.Find(mCmb対象年月リスト, 前月, en.プラン_状態.サービス済み)

        ' A plan found with an empty state is treated as if there were no previous plan, so
        ' nothing is probed from it.
        If Not 編集中月単位 Is Nothing Then
            If "" = 編集中月単位.XX_状態 Then
                編集中月単位 = Nothing
            End If
        End If

        Dim 対象年月Int As Integer
        Dim 前月区分支給限度基準額 As Integer
        Dim 前月の自費_優先_指定事業所番号 As List(Of String)
        Dim a前月_13_緊急時訪問看護加算 As String
        Dim a前月_13_特別管理加算 As String
        Dim a前月_13_特別管理加算区分 As String
        Dim a前月_16_訪問指導 As String
        Dim a前月_61_訪問介護費区分 As String
        Dim a前月_63_緊急時訪問 As String
        Dim a前月_63_特別管理 As String
        Dim a前月_63_特別管理加算区分 As String
        Dim a前月_76_緊急時訪問 As String
        Dim a前月_76_特別管理 As String
        Dim a前月_76_特別管理加算区分 As String
        Dim a前月_77_緊急時訪問 As String
        Dim a前月_77_特別管理 As String
        Dim a前月_77_特別管理加算区分 As String
        Dim a前月_77_医療訪問看護減算 As String
        Dim 前月_退院日_13_14 As Date
        Dim 前月_退院日_16 As Date
        Dim 前月_退院日_63_64 As Date
        Dim c通所介護複写Util As c通所介護_複写処理Utility

        ' For months before the April 2018 literal, the plan is read straight from DB_TBL_NAME by
        ' user and year-month; each matching row replaces 編集中月単位, so the last row read wins.
        If 前月 < #4/1/2018# Then
            For Each ado As FCLib.cAdo In New FCLib.SelectAll(DB_TBL_NAME, $"[FK_利用者] = '{Replace(m請求計算情報.FK_利用者, "'", "''")}' And [ケアプラン_対象年月] = '{fc.d日付関係.西暦YM_Int(前月)}'", "", co)
                編集中月単位 = New c請求_月単位情報(m請求計算情報.FK_利用者, fc.d日付関係.西暦YM_Int(前月))
                編集中月単位.LoadData_Ado(ado, en.プランまたは実績.プラン)
            Next
        End If

        ' The keys, filters and add-on strings are reset so that, with no previous plan, later
        ' code sees empty values and no rows are copied.
        key前月_旧式 = ""
        where_前月の週間 = ""
        where_前月の福祉用具 = ""
        where_前月の夜間 = ""

        前月の自費_優先_指定事業所番号 = New List(Of String)
        前月区分支給限度基準額 = 0

        a前月には緊急時訪問看護加算看護のみの算定はない = False

        a前月_13_緊急時訪問看護加算 = ""
        a前月_13_特別管理加算 = ""
        a前月_13_特別管理加算区分 = ""
        a前月_63_緊急時訪問 = ""
        a前月_63_特別管理 = ""
        a前月_63_特別管理加算区分 = ""
        a前月_16_訪問指導 = ""
        a前月_61_訪問介護費区分 = ""
        a前月_76_緊急時訪問 = ""
        a前月_76_特別管理 = ""
        a前月_76_特別管理加算区分 = ""
        a前月_77_緊急時訪問 = ""
        a前月_77_特別管理 = ""
        a前月_77_特別管理加算区分 = ""
        a前月_77_医療訪問看護減算 = ""

        cash利用者 = mCashManager.Get利用者情報(mSelected利用者Key)
        f前月と今月の要介護度が一致 = False

        f前月福祉用具月末あり = False

        ' The key title and element name default to the plan table and are switched to the results
        ' table when a results record for the previous month exists.
        keyタイトル_ = DB_TBL_NAME
        keyエレメント_ = "FK_プラン_メイン"

        key前月 = ""
        ' Monthly rows are read from the plan-side table unless a results record redirects reads
        ' to T_実績管理_居宅_月間.
        table_前月 = "T_予定管理_居宅月間"

        前月_e予定TypeBy月単位情報かどうか = en.プランまたは実績.プラン

        複写月間List = New List(Of c月間DB_データ)
        夜間月間List = New List(Of c月間DB_データ)

        ' The utility carries a month unit for the billing month so that kind-15 weekly rows can
        ' have their service code recomputed as it would be in the new month.
        c通所介護複写Util = New c通所介護_複写処理Utility
        c通所介護複写Util.次月のサービスコード取得のためのプランメイン = New c請求_月単位情報(mSelected利用者Key, fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

        Dim k前月末の保険者番号 As cCashHokensyo
        Dim k今月の保険者番号 As cCashHokensyo
        Dim k今月末の保険者番号 As cCashHokensyo

        ' All probing of previous-month data runs only when a previous plan exists; otherwise only
        ' the medical copy can still offer something in the dialog.
        If 編集中月単位 Is Nothing = False Then

            ' Insurer info is read at the previous month end and at the new month start; only the
            ' first three characters of the care level are compared.
            k前月末の保険者番号 = cash利用者.GetHokensyoInf(前月末, True, "")
            k今月の保険者番号 = cash利用者.GetHokensyoInf(m請求計算情報.請求年月_月初, True, "")

            ' For example, "要介護１" and "要介護３" both reduce to "要介護" and match, while "要支援２" against
            ' "要介護１" does not.
            f前月と今月の要介護度が一致 = (Mid(k前月末の保険者番号.Yokaigodo, 1, 3) = Mid(k今月の保険者番号.Yokaigodo, 1, 3))

            Dim 要介護度が当月初と月末で一致 As Boolean = False

            ' The same three-character test between the new month's first and last day decides
            ' below whether insured weekly rows are probed at all.
            k今月末の保険者番号 = cash利用者.GetHokensyoInf(m請求計算情報.請求年月_月末, True, "")
            要介護度が当月初と月末で一致 = (Mid(k今月の保険者番号.Yokaigodo, 1, 3) = Mid(k今月末の保険者番号.Yokaigodo, 1, 3))

            ' Address-special-rule records at the three dates, when present, replace the insurer
            ' number with the facility-location insurer number.
            Dim c住所地特例前月 As cデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.get住所地特例情報_対象日指定(前月末, cash利用者.PK_Key)
            Dim c住所地特例対象月 As cデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.get住所地特例情報_対象日指定(m請求計算情報.請求年月_月初, cash利用者.PK_Key)
            Dim c住所地特例対象末 As cデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.get住所地特例情報_対象日指定(m請求計算情報.請求年月_月末, cash利用者.PK_Key)

            Dim 前月の保険者番号Str As String
            前月の保険者番号Str = k前月末の保険者番号.HokensyaNo

            If c住所地特例前月 Is Nothing = False Then
                前月の保険者番号Str = c住所地特例前月.施設所在保険者番号
            End If

            Dim 対象月の保険者番号Str As String = k今月の保険者番号.HokensyaNo
            If c住所地特例対象月 Is Nothing = False Then
                対象月の保険者番号Str = c住所地特例対象月.施設所在保険者番号
            End If

            Dim 対象末の保険者番号Str As String = k今月末の保険者番号.HokensyaNo
            If c住所地特例対象末 Is Nothing = False Then
                対象末の保険者番号Str = c住所地特例対象末.施設所在保険者番号
            End If

            Dim f保険者番号が異なる As Boolean
            ' True unless the insurer numbers at previous month end, new month start and new month
            ' end are all equal.
            f保険者番号が異なる = Not (前月の保険者番号Str = 対象月の保険者番号Str AndAlso 対象月の保険者番号Str = 対象末の保険者番号Str)

            ' Starts True and can only become False in the composite-service or
            ' small-multifunction editions.
            Dim 居宅事業所番号が当月初と月末で一致 As Boolean = True

            Dim 自社居宅事業所番号Str As String

            自社居宅事業所番号Str = ""

            Dim c自社居宅事業所情報 As cCashJigyosyo
            ' Looks up the own office registered for service kind 43 after licensing is applied;
            ' its office number is compared with the user's designated office.
            c自社居宅事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(43))

            自社居宅事業所番号Str = c自社居宅事業所情報.事業所番号

            Dim f小規模通所介護あり As Boolean = False

            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then

                ' When the own office is designated at either end of the new month but the
                ' designated office differs between start and end, insured weekly rows are not
                ' probed.
                If 自社居宅事業所番号Str = k今月の保険者番号.SiteiJigyosyoNo43_Jno OrElse
                   自社居宅事業所番号Str = k今月末の保険者番号.SiteiJigyosyoNo43_Jno Then

                    If k今月の保険者番号.SiteiJigyosyoNo43_Jno <> k今月末の保険者番号.SiteiJigyosyoNo43_Jno Then
                        居宅事業所番号が当月初と月末で一致 = False
                    End If

                End If

            End If

            ' The previous plan key drives every filter that follows; key前月 may later be replaced
            ' by a results key.
            key前月_旧式 = 編集中月単位.PK_XXメイン
            key前月 = key前月_旧式
            前月の自費_優先_指定事業所番号.AddRange(編集中月単位.Get自費_優先_指定事業所番号Array())

            前月区分支給限度基準額 = 編集中月単位.区分支給限度基準額

            ' Selects every weekly row of the previous plan; it is narrowed to 99 rows below when
            ' only out-of-insurance rows are to be copied.
            where_前月の週間 = $"[FK_プラン_メイン] = '{Replace(key前月_旧式, "'", "''")}'"

            If 要介護度が当月初と月末で一致 Then

                If 居宅事業所番号が当月初と月末で一致 Then

                    Dim 対象年月日 As Date
                    対象年月日 = propSelected_対象年月_年月日

                    ' Scans the insured, non-community-support weekly rows (kind not 99 and not
                    ' starting with A).
                    For Each ado週間 As FCLib.cAdo In New FCLib.SelectAll("T_予定管理_居宅週間", $"[FK_プラン_メイン] = '{Replace(key前月_旧式, "'", "''")}' And SubString([対象_サービス種類], 1, 2) <> '99' And SubString([対象_サービス種類], 1, 1) <> 'A'", "", co)

                        ' A prevention-kind row when the user is now 要介護, or a care-kind row when
                        ' the user is now 要支援, clears the weekly flag and stops the scan, since a
                        ' later row would otherwise set it back to True.
                        If c請求_基本.Is予防サービス種類(ado週間.GetString("対象_サービス種類")) Then

                            If 0 < InStr(k今月の保険者番号.Yokaigodo, "要介護") Then
                                pre週間スケジュール_ローカルフラグ = False
                                Exit For
                            End If

                        Else
                            If 0 < InStr(k今月の保険者番号.Yokaigodo, "要支援") Then
                                pre週間スケジュール_ローカルフラグ = False
                                Exit For
                            End If
                        End If

                        ' Inside the utility's kind-15 term, each kind-15 row is loaded, and its
                        ' code is recomputed for the new month to see whether it would become
                        ' small-scale or therapy day service.
                        If c通所介護複写Util.IsNot_Term_15(対象年月日) Then
                            If ado週間.GetString("対象_サービス種類").Contains("15") Then
                                Dim week_data As c週間DB_データ
                                week_data = New c週間DB_データ
                                week_data.LoadData_Ado(ado週間)

                                week_data.Setサービスコード再計算(c通所介護複写Util.次月のサービスコード取得のためのプランメイン, cash利用者, True, True)

                                Dim コードstr As String = ""

                                コードstr = week_data.対象_サービスコード

                                ' An empty recomputed code counts as not copyable and is flagged
                                ' the same way as a small-scale code.
                                If コードstr = "" Then
                                    f小規模通所介護あり = True
                                Else
                                    コードstr = "15" & コードstr

                                    If c通所介護複写Util.Is_15小規模通所介護(コードstr) OrElse
                                        c通所介護複写Util.Is_療養通所介護(コードstr) Then

                                        f小規模通所介護あり = True
                                    End If

                                End If
                            End If
                        End If

                        ' Any row that survives the checks marks the weekly schedule as present.
                        pre週間スケジュール_ローカルフラグ = True

                    Next

                    ' The warning is shown once after the scan, however many kind-15 rows were
                    ' affected.
                    If f小規模通所介護あり Then
                        MsgBox("15.小規模通所介護サービス、療養型通所介護サービスおよび" & vbCr & "関連の保険外サービスは複写されません。" & vbCr &
                               "翌月の通所介護スケジュールは新たに作成してください。")
                    End If

                End If

            End If

            ' Collects display names of community-support services whose codes changed; any entry
            ' blocks copying and is listed in one message.
            Dim メッセージ作成対象のサービス As New List(Of String)

            Dim f要介護度が変わった As Boolean = False
            Dim f保険者が変わった As Boolean = False
            Dim f公費が月途中 As Boolean = False
            Dim f使用できないサービスあり As Boolean = False

            Dim err_messages_as_list As List(Of String)

            ' Scans only the community-support weekly rows (kind starting with A) of the previous
            ' plan.
            For Each ado週間 As FCLib.cAdo In New FCLib.SelectAll("T_予定管理_居宅週間", $"[FK_プラン_メイン] = '{Replace(key前月_旧式, "'", "''")}' And SubString([対象_サービス種類], 1, 2) <> '99' And SubString([対象_サービス種類], 1, 1) = 'A'", "", co)

                If c請求_基本.Is総合事業サービス種類(ado週間.GetString("対象_サービス種類")) Then
                    Dim k前月初の保険者番号 As cCashHokensyo
                    k前月初の保険者番号 = cash利用者.GetHokensyoInf(前月, True, "")

                    ' A care-level difference among previous month start, previous month end, new
                    ' month start and new month end skips the row and disables A-kind copying.
                    If k前月初の保険者番号.Yokaigodo <> k今月の保険者番号.Yokaigodo OrElse
                        k前月末の保険者番号.Yokaigodo <> k今月の保険者番号.Yokaigodo OrElse
                        k今月の保険者番号.Yokaigodo <> k今月末の保険者番号.Yokaigodo Then

                        f要介護度が変わった = True
                        前月からの複写ボタン表示するフラグ = False
                        Continue For
                    End If

                    ' An insurer change matters only for the independent A2–A6, fixed-rate and
                    ' fixed-amount kinds, because their codes are looked up per insurer.
                    If f保険者番号が異なる Then
                        If c請求_基本.is総合事業_独自A2A6サービス(ado週間.GetString("対象_サービス種類")) OrElse
                            c請求_基本.is総合事業_独自定率サービス(ado週間.GetString("対象_サービス種類")) OrElse
                            c請求_基本.is総合事業_独自定額サービス(ado週間.GetString("対象_サービス種類")) Then

                            f保険者が変わった = True
                            前月からの複写ボタン表示するフラグ = False
                            Continue For
                        End If
                    End If

                    Dim 総合週間 As c週間DB_データ
                    総合週間 = New c週間DB_データ
                    総合週間.LoadData_Ado(ado週間)

                    If c請求_基本.is総合事業_独自定率サービス(総合週間.対象_サービス種類) OrElse
                        c請求_基本.is総合事業_独自定額サービス(総合週間.対象_サービス種類) Then

                        Dim k総合事業_サービスコード条件 As cデータ_登録情報_総合事業サービスコード
                        ' The code condition is looked up for the row's insurer, the new month,
                        ' the first two kind characters and the stored code.
                        k総合事業_サービスコード条件 = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(総合週間.対象_総合事業_保険者番号, m請求計算情報.請求年月_月初, Mid(総合週間.対象_サービス種類, 1, 2), 総合週間.対象_サービスコード)

                        If k総合事業_サービスコード条件 IsNot Nothing Then
                            ' The public-funding check receives whether 算定単位 is 3; a failure means
                            ' funding starts or ends mid-month, so A-kind copying is disabled.
                            If Not c吹き出し_画面_共通.f_Check公費月途中と月額サービス(m請求計算情報, False, Mid(総合週間.対象_サービス種類, 1, 2), "", fc.ToInt(k総合事業_サービスコード条件.算定単位, False) = 3) Then
                                f公費が月途中 = True
                                前月からの複写ボタン表示するフラグ = False
                                Continue For
                            End If
                        End If

                    ElseIf c請求_基本.Is総合事業サービス種類(総合週間.対象_サービス種類) Then

                        ' f回数型 marks count-based billing, and the public-funding check receives
                        ' its negation.
                        Dim f回数型 As Boolean = False

                        ' For A5/A6 the count-based decision comes from the weekly row itself.
                        If "A5" = Mid(総合週間.対象_サービス種類, 1, 2) OrElse "A6" = Mid(総合週間.対象_サービス種類, 1, 2) Then
                            f回数型 = 総合週間.Is通所型サービス_回数()
                        ElseIf "A1" = Mid(総合週間.対象_サービス種類, 1, 2) Then
                            ' For A1 (and A2 below), a second character of Ⅳ, Ⅴ or Ⅵ in the fee
                            ' class, or characters 2–4 equal to "短時間", marks count-based billing.
                            If Mid(総合週間.対象_A1_訪問型サービス_介護費区分, 2, 1) = "Ⅳ" OrElse
                                Mid(総合週間.対象_A1_訪問型サービス_介護費区分, 2, 1) = "Ⅴ" OrElse
                                Mid(総合週間.対象_A1_訪問型サービス_介護費区分, 2, 1) = "Ⅵ" OrElse
                                Mid(総合週間.対象_A1_訪問型サービス_介護費区分, 2, 3) = "短時間" Then
                                f回数型 = True
                            End If
                        ElseIf "A2" = Mid(総合週間.対象_サービス種類, 1, 2) Then
                            If Mid(総合週間.対象_A2_訪問型サービス_介護費区分, 2, 1) = "Ⅳ" OrElse
                                Mid(総合週間.対象_A2_訪問型サービス_介護費区分, 2, 1) = "Ⅴ" OrElse
                                Mid(総合週間.対象_A2_訪問型サービス_介護費区分, 2, 1) = "Ⅵ" OrElse
                                Mid(総合週間.対象_A2_訪問型サービス_介護費区分, 2, 3) = "短時間" Then
                                f回数型 = True
                            End If
                        End If

                        If Not c吹き出し_画面_共通.f_Check公費月途中と月額サービス(m請求計算情報, False, Mid(総合週間.対象_サービス種類, 1, 2), "", Not f回数型) Then
                            f公費が月途中 = True
                            前月からの複写ボタン表示するフラグ = False
                            Continue For
                        End If

                    End If

                    With 総合週間

                        ' Errors are checked against the new month's rules: A2 and A6 use their
                        ' monthly-schedule validators, while fixed-rate and fixed-amount kinds
                        ' compare code registrations.
                        If "A2" = Mid(総合週間.対象_サービス種類, 1, 2) Then

                            Dim set事業所 As cCashJigyosyo
                            set事業所 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)

                            ' The error list is reset before each validator call; only the
                            ' returned service-name list is used here.
                            err_messages_as_list = Nothing

                            Dim エラーサービスList_A2 As List(Of String) = c月間スケジュールA2_訪問型サービス独自.getサービスコードエラー(m請求計算情報.請求年月_月初, .対象_サービスコード,
                                .対象_総合事業_保険者番号, set事業所.GetKobetuTokutiKasan("A2"), .Is中山間地域事業所, .Is中山間地域利用者,
                                .対象_A2_訪問型サービス_介護費区分, .対象_XX_介護職員処遇改善加算, .対象_11_初回加算,
                                .対象_訪問_初回加算_パターン, .対象_11_生活機能向上連携加算, .対象_訪問_生活機能向上加算_パターン,
                                err_messages_as_list)

                            メッセージ作成対象のサービス.AddRange(エラーサービスList_A2)

                        ElseIf "A6" = Mid(総合週間.対象_サービス種類, 1, 2) Then

                            err_messages_as_list = Nothing

                            Dim エラーサービスList_A6 As List(Of String) = c月間スケジュールA6_通所型サービス独自.getサービスコードエラー(m請求計算情報.請求年月_月初, .対象_サービスコード,
                                .対象_総合事業_保険者番号,
                                .対象_XX_減算指定, .対象_6X_運動器機能, .対象_通所_運動器機能向上_パターン, .対象_6X_栄養改善, .対象_通所_栄養改善_パターン, .対象_6X_口腔機能向上, .対象_通所_口腔機能向上_パターン,
                                .対象_6X_事業所評価, .対象_通所_事業所評価_パターン, .Is中山間地域利用者, .対象_XX_サービス提供体制強化加算, .対象_通所_口腔機能向上_パターン,
                                .Is若年性認知症受入加算, .対象_通所_若年性認知症利用者受入加算_パターン, .対象_A6_生活機能向上グループ活動加算, .対象_通所_生活向上グループ活動加算_パターン, .対象_6X_選択的サービス複数実施加算, .対象_通所_選択的サービス複数実施_パターン,
                                .Is同一建物居住減算, .対象_通所_同一建物減算_パターン, .対象_XX_介護職員処遇改善加算, .対象_XX_生活機能向上連携加算,
                                .対象_通所_生活機能向上加算_パターン,
                                .対象_XX_栄養スクリーニング加算, .対象_通所_栄養スクリーニング加算_パターン, .get通所型サービス_区分(), .Is通所型サービス_回数(), err_messages_as_list)

                            メッセージ作成対象のサービス.AddRange(エラーサービスList_A6)

                        ElseIf c請求_基本.is総合事業_独自定率サービス(Mid(総合週間.対象_サービス種類, 1, 2)) _
                            OrElse c請求_基本.is総合事業_独自定額サービス(Mid(総合週間.対象_サービス種類, 1, 2)) Then

                            ' The previous month is passed when building service names, so the
                            ' message shows the names the user knew.
                            Dim set前月 As Date = fc.d日付関係.翌月または前月(m請求計算情報.請求年月_月初, -1)

                            Dim k新月_総合事業_独自サービスコード条件 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.
                                get総合事業サービス_独自サービスコード(.対象_総合事業_保険者番号, m請求計算情報.請求年月_月初,
                                Mid(.対象_サービス種類, 1, 2),
                                .対象_サービスコード)

                            ' A missing registration, or a registration whose start month differs
                            ' from the row's stored start month, means the code changed, and the
                            ' service name is listed.
                            If k新月_総合事業_独自サービスコード条件 Is Nothing OrElse
                                .対象_総合事業_適用開始年月 <> k新月_総合事業_独自サービスコード条件.get適用開始年月_date() Then

                                メッセージ作成対象のサービス.Add(
                                    c請求_基本.getサービス名称_独自定率定額(set前月, Mid(総合週間.対象_サービス種類, 1, 2),
                                                                      総合週間.対象_サービスコード,
                                                                      総合週間.対象_総合事業_保険者番号))
                            Else

                                If k今月の保険者番号 Is Nothing = False Then

                                    ' With a registration found, an implementation class other
                                    ' than 2 for the user's current 要支援１, 要支援２ or 事業対象者 status
                                    ' makes the service unusable.
                                    If (k今月の保険者番号.Yokaigodo = "要支援１" AndAlso fc.ToInt(k新月_総合事業_独自サービスコード条件.要支援１受給者実施区分, False) <> 2) OrElse
                                        (k今月の保険者番号.Yokaigodo = "要支援２" AndAlso fc.ToInt(k新月_総合事業_独自サービスコード条件.要支援２受給者実施区分, False) <> 2) OrElse
                                        (k今月の保険者番号.Yokaigodo = "事業対象者" AndAlso fc.ToInt(k新月_総合事業_独自サービスコード条件.事業対象者実施区分, False) <> 2) Then

                                        f使用できないサービスあり = True
                                        前月からの複写ボタン表示するフラグ = False
                                        Continue For
                                    End If

                                End If

                                ' Option codes are "/"-separated; each entry holds a
                                ' four-character code followed by a six-character YYYYMM start
                                ' month, and empty entries are skipped.
                                Dim オプションサービスコードList = Split(総合週間.対象_総合事業_オプションサービスコード, "/")

                                For Each オプションサービスコード As String In オプションサービスコードList

                                    If "" = オプションサービスコード Then
                                        Continue For
                                    End If

                                    Dim オプションコード As String = Mid(オプションサービスコード, 1, 4)
                                    Dim 年月 As String = Mid(オプションサービスコード, 5, 6)

                                    Dim 当月分_date As Date = New Date()

                                    ' The YYYYMM part is turned into the first day of that month;
                                    ' entries that fail to parse are ignored.
                                    If FCLib.DateJp.TryParse(Mid(年月, 1, 4) & "/" & Mid(年月, 5, 2) & "/01", 当月分_date) Then

                                        Dim kオプション_独自サービスコード条件 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.
                                            get総合事業サービス_独自サービスコード(.対象_総合事業_保険者番号, m請求計算情報.請求年月_月初,
                                            Mid(.対象_サービス種類, 1, 2),
                                            オプションコード)

                                        ' Options get the same checks as the main code, but they
                                        ' don't skip the row; the outer row still reaches the
                                        ' presence flag below.
                                        If kオプション_独自サービスコード条件 Is Nothing OrElse
                                            当月分_date <> kオプション_独自サービスコード条件.get適用開始年月_date() Then

                                            メッセージ作成対象のサービス.Add(
                                                c請求_基本.getサービス名称_独自定率定額(set前月, Mid(総合週間.対象_サービス種類, 1, 2),
                                                                                  オプションコード,
                                                                                  総合週間.対象_総合事業_保険者番号))

                                        Else

                                            If k今月の保険者番号 Is Nothing = False Then

                                                If (k今月の保険者番号.Yokaigodo = "要支援１" AndAlso fc.ToInt(kオプション_独自サービスコード条件.要支援１受給者実施区分, False) <> 2) OrElse
                                                    (k今月の保険者番号.Yokaigodo = "要支援２" AndAlso fc.ToInt(kオプション_独自サービスコード条件.要支援２受給者実施区分, False) <> 2) OrElse
                                                    (k今月の保険者番号.Yokaigodo = "事業対象者" AndAlso fc.ToInt(kオプション_独自サービスコード条件.事業対象者実施区分, False) <> 2) Then

                                                    f使用できないサービスあり = True
                                                    前月からの複写ボタン表示するフラグ = False
                                                End If

                                            End If
                                        End If
                                    End If
                                Next

                            End If

                        End If

                    End With
                End If

                ' Only A-kind rows that were not skipped by Continue For mark the weekly schedule
                ' as present.
                pre週間スケジュール_ローカルフラグ = True
            Next

            ' When both changed, the insurer reason takes precedence in the message.
            Dim str継続しない理由 As String = IIf(f保険者が変わった, "保険者", IIf(f要介護度が変わった, "介護度", "")).ToString

            ' Each reason produces its own message, and only when the button flag was cleared.
            If Not 前月からの複写ボタン表示するフラグ Then
                If f保険者が変わった OrElse f要介護度が変わった Then
                    MsgBox($"前月から{str継続しない理由}が変わったため、" & vbCrLf & "日常生活支援総合事業の週間予定は複写されません。")
                End If
            End If

            If Not 前月からの複写ボタン表示するフラグ Then
                If f公費が月途中 Then
                    MsgBox("公費が月途中開始または終了のため、" & vbCrLf & "日常生活支援総合事業の週間予定は複写されません。")
                End If
            End If

            If Not 前月からの複写ボタン表示するフラグ Then
                If f使用できないサービスあり Then
                    ' This message assumes k今月の保険者番号 is set, which holds because it is read at the
                    ' top of this branch.
                    MsgBox(k今月の保険者番号.Yokaigodo & "が使用できないサービスがあるため、" & vbCrLf & "日常生活支援総合事業の週間予定は複写できません。")
                End If
            End If

            ' Any changed code disables A-kind copying and lists every affected service, one per
            ' line.
            If メッセージ作成対象のサービス.Count > 0 Then
                前月からの複写ボタン表示するフラグ = False
                Dim サービス一覧 As String = Join(メッセージ作成対象のサービス.ToArray(), vbCrLf)
                MsgBox("前月からサービスコードが変わったため、" & vbCrLf & "日常生活支援総合事業の週間予定は複写されません。" & vbCrLf & vbCrLf & サービス一覧)
            End If

            ' Only existence matters: the loop exits after the first out-of-insurance row.
            For Each ado保険外 As FCLib.cAdo In New FCLib.SelectAll("T_予定管理_居宅週間", $"[FK_プラン_メイン] = '{Replace(key前月_旧式, "'", "''")}' And SubString([対象_サービス種類], 1, 2) = '99'", "", co)
                pre保険外スケジュール_ローカルフラグ = True
                ' With no insured weekly rows to copy, the weekly filter is narrowed so that only
                ' the 99 rows are loaded later.
                If Not pre週間スケジュール_ローカルフラグ Then
                    where_前月の週間 &= " And SubString([対象_サービス種類], 1, 2) = '99'"
                End If
                Exit For
            Next

            ' Equipment rows starting within the previous month; appending 23:59:59 to the last
            ' day includes rows that start on that day.
            where_前月の福祉用具 = String.Format("[" & keyエレメント_ & "] = '{0}' And (SubString([対象_サービス種類], 1, 2) = '17' Or SubString([対象_サービス種類], 1, 2) = '67') And ([サービス開始日時] Between '{1}' And '{2}')", Replace(key前月, "'", "''"), fc.d日付関係.西暦YMD(前月), fc.d日付関係.西暦YMD(前月末) & " 23:59:59")

            ' Only equipment rows ending on the previous month's last day count as continuing into
            ' the new month.
            For Each ado As FCLib.cAdo In New FCLib.SelectAll(table_前月, where_前月の福祉用具, "", co)
                Dim 月間 As c月間DB_データ = New c月間DB_データ
                月間.LoadData_Ado(ado, 前月_e予定TypeBy月単位情報かどうか)
                If fc.d日付関係.日付D_Int(前月末) = fc.d日付関係.日付D_Int(月間.サービス終了日時) Then
                    複写月間List.Add(月間)
                End If
            Next

            ' Night filter: kind 71 rows with code 1111 or 1112 under the previous key.
            where_前月の夜間 = String.Format("[" & keyエレメント_ & "] = '{0}' And SubString([対象_サービス種類], 1, 2) = '71' And ([対象_サービスコード] = '1111' Or [対象_サービスコード] = '1112')", Replace(key前月, "'", "''"), fc.d日付関係.__西暦YYYYMMDD_内部用(前月末))

            For Each ado As FCLib.cAdo In New FCLib.SelectAll(table_前月, where_前月の夜間, "", co)
                Dim 月間 As c月間DB_データ = New c月間DB_データ
                月間.LoadData_Ado(ado, 前月_e予定TypeBy月単位情報かどうか)
                If fc.d日付関係.日付D_Int(前月末) = fc.d日付関係.日付D_Int(月間.サービス終了日時) Then
                    夜間月間List.Add(月間)
                End If
            Next

            ' A results main row is matched by the plan key without its last character; for key
            ' "K001_YYYYMM_0" the pattern is "K001_YYYYMM_%", so any branch number matches and the
            ' last row read wins.
            For Each ado As FCLib.cAdo In New FCLib.SelectAll("T_実績管理_月単位情報", $"[PK_実績_メイン] Like '{Replace(Mid(key前月_旧式, 1, Len(key前月_旧式) - 1), "'", "''")}%'", "", co)

                ' A results record takes over as the source: its key, self-pay priorities, limit
                ' amount and table replace the plan-side values.
                key前月 = ado.GetString("PK_実績_メイン")
                前月の自費_優先_指定事業所番号 = c請求_月単位情報.Get自費_優先_指定事業所番号Array(fc.s文字関係.DecodeChar(ado.GetString("自費_優先_指定事業所番号"), True)).ToList()
                前月区分支給限度基準額 = ado.GetInt("区分支給限度基準額")

                keyタイトル_ = "T_実績管理_月単位情報"
                keyエレメント_ = "FK_実績_メイン"

                table_前月 = "T_実績管理_居宅_月間"
                前月_e予定TypeBy月単位情報かどうか = en.プランまたは実績.実績

                a前月には緊急時訪問看護加算看護のみの算定はない = True

                ' The results record's add-on fields are captured here, but they are reset and
                ' reloaded from the plan-side main row inside the lock below.
                a前月_13_緊急時訪問看護加算 = ado.GetString("対象_13_緊急時訪問")
                a前月_13_特別管理加算 = ado.GetString("対象_13_特別管理")
                a前月_13_特別管理加算区分 = ado.GetString("対象_13_特別管理加算区分")

                a前月_16_訪問指導 = ado.GetString("対象_16_訪問指導")

                a前月_61_訪問介護費区分 = ado.GetString("対象_61_訪問介護費区分")

                a前月_63_緊急時訪問 = ado.GetString("対象_63_緊急時訪問")
                a前月_63_特別管理 = ado.GetString("対象_63_特別管理")
                a前月_63_特別管理加算区分 = ado.GetString("対象_63_特別管理加算区分")

                a前月_76_緊急時訪問 = ado.GetString("対象_76_緊急時訪問")
                a前月_76_特別管理 = ado.GetString("対象_76_特別管理")
                a前月_76_特別管理加算区分 = ado.GetString("対象_76_特別管理加算区分")

                a前月_77_緊急時訪問 = ado.GetString("対象_77_緊急時訪問")
                a前月_77_特別管理 = ado.GetString("対象_77_特別管理")
                a前月_77_特別管理加算区分 = ado.GetString("対象_77_特別管理加算区分")
                a前月_77_医療訪問看護減算 = ado.GetString("対象_77_医療訪問看護減算")

            Next

            ' The equipment filter is rebuilt, because key前月 and keyエレメント_ may now point at the
            ' results data.
            where_前月の福祉用具 = String.Format("[" & keyエレメント_ & "] = '{0}' And (SubString([対象_サービス種類], 1, 2) = '17' Or SubString([対象_サービス種類], 1, 2) = '67') And ([サービス開始日時] Between '{1}' And '{2}')", Replace(key前月, "'", "''"), fc.d日付関係.西暦YMD(前月), fc.d日付関係.西暦YMD(前月末) & " 23:59:59")

            For Each ado As FCLib.cAdo In New FCLib.SelectAll(table_前月, where_前月の福祉用具, "", co)
                Dim 月間 As c月間DB_データ = New c月間DB_データ
                月間.LoadData_Ado(ado, 前月_e予定TypeBy月単位情報かどうか)
                If fc.d日付関係.日付D_Int(前月末) = fc.d日付関係.日付D_Int(月間.サービス終了日時) Then
                    pre福祉用具スケジュール_ローカルフラグ = True
                    f前月福祉用具月末あり = True
                End If
                複写月間List.Clear()
            Next

            ' A month-end equipment row found in the earlier plan-side scan also counts as
            ' equipment present.
            If 0 < 複写月間List.Count Then
                f前月福祉用具月末あり = True
                pre福祉用具スケジュール_ローカルフラグ = True
            End If

            ' The night filter is rebuilt with the current key and element for the same reason.
            where_前月の夜間 = String.Format("[" & keyエレメント_ & "] = '{0}' And SubString([対象_サービス種類], 1, 2) = '71' And ([対象_サービスコード] = '1111' Or [対象_サービスコード] = '1112')", Replace(key前月, "'", "''"))

            For Each ado As FCLib.cAdo In New FCLib.SelectAll(table_前月, where_前月の夜間, "", co)
                Dim 月間 As c月間DB_データ = New c月間DB_データ
                月間.LoadData_Ado(ado, 前月_e予定TypeBy月単位情報かどうか)
                If fc.d日付関係.日付D_Int(前月末) = fc.d日付関係.日付D_Int(月間.サービス終了日時) Then
                    pre夜間基本スケジュール_ローカルフラグ = True
                End If
                夜間月間List.Clear()
            Next

            If 0 < 夜間月間List.Count Then
                pre夜間基本スケジュール_ローカルフラグ = True
            End If

        End If

        ' Copying needs a care certification whose validity period covers the new month's last
        ' day; otherwise the weekly, equipment and night flags are cleared.
        If m請求計算情報.保険証情報.認定有効期間_開始 <= m請求計算情報.請求年月_月末 AndAlso m請求計算情報.請求年月_月末 <= m請求計算情報.保険証情報.認定有効期間_終了 Then

            Dim 介護度 As String = ""
            ' Day by day, 介護度 keeps the first non-empty care level, and a later day with a
            ' different three-character prefix is a mid-month change that cancels copying.
            For 日Int As Integer = fc.d日付関係.日付D_Int(前月) To fc.d日付関係.日付D_Int(前月末)
                Dim k日別保険者 As cCashHokensyo = cash利用者.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(前月, 日Int), True, "")
                ' For example, 要支援２ until mid-month and then 要介護１ gives "要支援" against "要介護", so
                ' all three flags are cleared.
                If "" <> k日別保険者.Yokaigodo AndAlso Mid(介護度, 1, 3) <> Mid(k日別保険者.Yokaigodo, 1, 3) Then
                    If "" = 介護度 Then
                        介護度 = k日別保険者.Yokaigodo
                    Else
                        pre週間スケジュール_ローカルフラグ = False
                        pre福祉用具スケジュール_ローカルフラグ = False
                        pre夜間基本スケジュール_ローカルフラグ = False
                        Exit For
                    End If
                End If
            Next

            介護度 = ""
            ' The same day-by-day test is repeated over the new month.
            For 日Int As Integer = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月初) To fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                Dim k日別保険者 As cCashHokensyo = cash利用者.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, 日Int), True, "")
                If "" <> k日別保険者.Yokaigodo AndAlso Mid(介護度, 1, 3) <> Mid(k日別保険者.Yokaigodo, 1, 3) Then
                    If "" = 介護度 Then
                        介護度 = k日別保険者.Yokaigodo
                    Else
                        pre週間スケジュール_ローカルフラグ = False
                        pre福祉用具スケジュール_ローカルフラグ = False
                        pre夜間基本スケジュール_ローカルフラグ = False
                        Exit For
                    End If
                End If
            Next

        Else
            pre週間スケジュール_ローカルフラグ = False
            pre福祉用具スケジュール_ローカルフラグ = False
            pre夜間基本スケジュール_ローカルフラグ = False
        End If

        c医療複写 = New c医療_前月からのスケジュール複写Manager
        ' The medical copy manager probes the previous month separately; its flags join the
        ' decision to show the dialog.
        c医療複写.check前月の医療スケジュールの存在(編集中月単位, co, m請求計算情報_医療, cash利用者)

        f複写確認を表示 = pre週間スケジュール_ローカルフラグ OrElse pre福祉用具スケジュール_ローカルフラグ OrElse pre夜間基本スケジュール_ローカルフラグ OrElse
            c医療複写.mIs前月月単位_医療 OrElse c医療複写.mIs前月週間あり_医療 OrElse c医療複写.mIs前月情報提供療養費_医療

        ' Out-of-insurance rows alone are enough to show the dialog.
        If pre保険外スケジュール_ローカルフラグ Then f複写確認を表示 = True

        If f複写確認を表示 Then
            Dim dlg As dlgプランの新規作成
            dlg = New dlgプランの新規作成
            With dlg
                .当月 = m請求計算情報.請求年月_月初
                ' Insured schedules are offered only when the care level matches across the month
                ' boundary, while out-of-insurance rows force the weekly option on.
                .Is前月週間あり = pre週間スケジュール_ローカルフラグ AndAlso f前月と今月の要介護度が一致
                If pre保険外スケジュール_ローカルフラグ Then .Is前月週間あり = True
                .Is前月福祉用具あり = pre福祉用具スケジュール_ローカルフラグ AndAlso f前月と今月の要介護度が一致
                .Is前月夜間基本あり = pre夜間基本スケジュール_ローカルフラグ AndAlso f前月と今月の要介護度が一致
                .Is前月月単位あり_医療 = c医療複写.mIs前月月単位_医療
                .Is前月週間あり_医療 = c医療複写.mIs前月週間あり_医療
                ' Tells the dialog whether the previous medical month unit exists only as a plan,
                ' without results.
                .Is前月月単位情報は予定のみ_医療 = Not c医療複写.mIs月単位_実績
                .Is前月情報提供療養費あり_医療 = c医療複写.mIs前月情報提供療養費_医療
                .CopyMsg = ""

                ' A mid-month switch between care and prevention withdraws the equipment option
                ' and explains why.
                If m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                    .Is前月福祉用具あり = False
                    If pre福祉用具スケジュール_ローカルフラグ OrElse f前月福祉用具月末あり Then
                        If .CopyMsg <> "" Then
                            .CopyMsg &= "・"
                        End If
                        .CopyMsg = "福祉用具"
                    End If
                End If

                ' Without a mid-month switch, the message lists what can't be carried over and
                ' gives the reason.
                If .CopyMsg <> "" Then
                    .CopyMsg &= "は、引継ぎできません(理由：月途中の要介護度変更)"
                Else
                    If Not .Is前月週間あり Then .CopyMsg = "週間"
                    If Not .Is前月福祉用具あり Then
                        If .CopyMsg <> "" Then
                            .CopyMsg &= "・"
                        End If
                        .CopyMsg &= "福祉用具"
                    End If
                    If .CopyMsg <> "" Then
                        ' For example, no weekly and no equipment with a matching care level gives
                        ' "週間・福祉用具は、引継ぎできません(理由：前月のデータなし)".
                        If f前月と今月の要介護度が一致 Then
                            .CopyMsg = .CopyMsg & "は、引継ぎできません(理由：前月のデータなし)"
                        Else
                            .CopyMsg = .CopyMsg & "は、引継ぎできません(理由：前月と当月の要介護度が不一致)"
                        End If
                    End If
                End If

                .ShowDialog(クライアントForm)

                ' The user's choices in the dialog replace the probed flags and the medical
                ' manager's flags.
                pre週間スケジュール_ローカルフラグ = .Is前月週間あり
                pre福祉用具スケジュール_ローカルフラグ = .Is前月福祉用具あり
                pre夜間基本スケジュール_ローカルフラグ = .Is前月夜間基本あり
                c医療複写.mIs前月月単位_医療 = .Is前月月単位あり_医療
                c医療複写.mIs前月週間あり_医療 = .Is前月週間あり_医療
                c医療複写.mIs前月情報提供療養費_医療 = .Is前月情報提供療養費あり_医療
            End With
        End If

        複写週間List = New List(Of c週間DB_データ)
        除外通所事業所List = New List(Of String)

        If pre週間スケジュール_ローカルフラグ Then
            Dim f複写対象 As Boolean = True
            Dim 通所判定年月日 As Date = propSelected_対象年月_年月日
            Dim str作業 As String = ""

            ' Weekly rows are read again with the final filter, and each row is stamped with the
            ' new month.
            co.GetRs_SelectAll("T_予定管理_居宅週間", where_前月の週間, "")
            While Not co.EOF
                Dim 週間データ As c週間DB_データ = New c週間DB_データ
                週間データ.LoadData_Ado(co)
                週間データ._対象年月 = fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                ' Each row starts as copyable; helper assignments are cleared so they are not
                ' carried over.
                f複写対象 = True
                週間データ.Setヘルパーアサイン情報(Nothing)

                ' Inside the kind-15 term, a clone is recomputed so the row itself keeps its
                ' original code; empty, small-scale and therapy codes exclude the row and record
                ' its office.
                If c通所介護複写Util.IsNot_Term_15(通所判定年月日) AndAlso 週間データ.Intサービス種類 = 15 Then
                    Dim 判定用週間 As c週間DB_データ = New c週間DB_データ
                    判定用週間.Clone(週間データ)
                    Dim 旧サービスコード As String = 判定用週間.対象_サービスコード
                    Dim 旧サービスコード名称 As String = 判定用週間.対象_サービスコード名称
                    判定用週間.Setサービスコード再計算(c通所介護複写Util.次月のサービスコード取得のためのプランメイン, cash利用者, True, True)
                    Dim 新サービスコード As String = 判定用週間.対象_サービスコード
                    If 新サービスコード = "" Then
                        除外通所事業所List.Add(判定用週間.FK_サービス事業所)
                        f複写対象 = False
                    Else
                        新サービスコード = "15" & 新サービスコード
                        If c通所介護複写Util.Is_15小規模通所介護(新サービスコード) OrElse c通所介護複写Util.Is_療養通所介護(新サービスコード) Then
                            除外通所事業所List.Add(判定用週間.FK_サービス事業所)
                            f複写対象 = False
                        End If
                    End If
                End If

                ' Kinds 76 and 77 take their once-a-month add-on settings from the previous month
                ' unit.
                If 76 = 週間データ.Intサービス種類 Then
                    週間データ.対象_7X_月１回_緊急時訪問 = 編集中月単位.対象_76_緊急時訪問
                    週間データ.対象_7X_月１回_特別管理 = 編集中月単位.対象_76_特別管理
                    週間データ.対象_7X_区分_特別管理 = 編集中月単位.対象_76_特別管理加算区分
                End If

                If 77 = 週間データ.Intサービス種類 Then
                    週間データ.対象_7X_月１回_緊急時訪問 = 編集中月単位.対象_77_緊急時訪問
                    週間データ.対象_7X_月１回_特別管理 = 編集中月単位.対象_77_特別管理
                    週間データ.対象_7X_区分_特別管理 = 編集中月単位.対象_77_特別管理加算区分
                    週間データ.対象_7X_複合型サービス_医療訪問看護減算 = 編集中月単位.対象_77_医療訪問看護減算
                End If

                ' When A-kind copying was blocked, every community-support row is dropped here.
                If Not 前月からの複写ボタン表示するフラグ AndAlso c請求_基本.Is総合事業サービス種類(週間データ.対象_サービス種類) Then
                    f複写対象 = False
                End If

                If f複写対象 Then 複写週間List.Add(週間データ)
                f複写対象 = True
                co.MoveNext()
            End While

            ' Called on the whole copied list, so the mountain-area add-on settings are applied to
            ' the month as a whole.
            c週間DB_データ.Set中山間XX加算_月内統一(複写週間List)
        End If

        If pre週間スケジュール_ローカルフラグ Then
            Dim 削除週間List As New List(Of c週間DB_データ)
            Dim 保険外判定年月日 As Date = propSelected_対象年月_年月日

            ' Out-of-insurance rows tied to an excluded kind-15 office are collected first and
            ' removed afterwards, so the list is not changed while it is being scanned.
            For idx週間 As Integer = 0 To 複写週間List.Count - 1
                If c通所介護複写Util.IsNot_Term_15(保険外判定年月日) Then
                    If 99 = 複写週間List(idx週間).Intサービス種類 Then
                        For idx事業所 As Integer = 0 To 除外通所事業所List.Count - 1
                            If c通所介護複写Util.Is_保険外_15小規模通所介護(除外通所事業所List(idx事業所), 複写週間List(idx週間).対象_99_保険外コード) Then
                                削除週間List.Add(複写週間List(idx週間))
                            End If
                        Next
                    End If
                End If
            Next

            For idx削除 As Integer = 0 To 削除週間List.Count - 1
                複写週間List.Remove(削除週間List(idx削除))
            Next

            ' If removals leave nothing, the weekly copy is treated as not chosen.
            If 複写週間List.Count = 0 Then pre週間スケジュール_ローカルフラグ = False
        End If

        If pre福祉用具スケジュール_ローカルフラグ Then
            ' Equipment rows are reloaded from the chosen table, and only rows ending on the
            ' previous month's last day are kept.
            co.GetRs_SelectAll(table_前月, where_前月の福祉用具, "")
            While Not co.EOF
                Dim f月末以外 As Boolean = False
                Dim 福祉用具月間 As c月間DB_データ = New c月間DB_データ
                福祉用具月間.LoadData_Ado(co, 前月_e予定TypeBy月単位情報かどうか)
                With 福祉用具月間
                    Dim 前月末Int As Integer = fc.d日付関係.日付D_Int(前月末)
                    If 前月末Int <> fc.d日付関係.日付D_Int(.サービス終了日時) Then f月末以外 = True
                End With
                If Not f月末以外 Then 複写月間List.Add(福祉用具月間)
                co.MoveNext()
            End While
        Else
            複写月間List.Clear()
        End If

        If pre夜間基本スケジュール_ローカルフラグ Then
            co.GetRs_SelectAll(table_前月, where_前月の夜間, "")
            While Not co.EOF
                Dim f夜間除外 As Boolean = False
                Dim 夜間月間 As c月間DB_データ = New c月間DB_データ
                夜間月間.LoadData_Ado(co, 前月_e予定TypeBy月単位情報かどうか)

                ' Night rows that don't end on the previous month's last day are skipped; MoveNext
                ' is needed before Continue While or the loop would not advance.
                If fc.d日付関係.日付D_Int(前月末) <> fc.d日付関係.日付D_Int(夜間月間.サービス終了日時) Then
                    co.MoveNext()
                    Continue While
                End If

                Dim 夜間単位 As String = ""
                ' The service code and name are recomputed from the row's fee class and service
                ' class.
                Ver4対応_サービスコード.Get_71_ServiceCode(夜間月間.対象_71_夜間訪問_介護費区分, 夜間月間.対象_71_夜間訪問_サービス区分, Integer.MinValue, Date.MinValue, Date.MinValue, 夜間月間.対象_サービスコード名称, 夜間月間.対象_サービスコード, 夜間単位)
                ' Add-ons for the night row are refreshed from the office's settings for the new
                ' month; the 24-hour add-on is forced to none when the office has none.
                Dim c夜間事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(夜間月間.FK_サービス事業所)
                夜間月間.対象_XX_介護職員処遇改善加算 = c夜間事業所.f_Get事象優先_事業所体制_介護職員処遇改善加算(夜間月間.対象_サービス種類, fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                夜間月間.対象_XX_介護職員等特定処遇改善加算 = c夜間事業所.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(夜間月間.対象_サービス種類, fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                夜間月間.対象_71_夜間訪問_市町村独自加算 = fc.ToInt(c夜間事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(夜間月間.Intサービス種類, fc.d日付関係.西暦YM_Int(夜間月間.サービス開始日時)), False)
                If cVal.Isなし(c夜間事業所.f_Get事象優先_事業所体制_夜間訪問_２４時間通報対応加算(夜間月間.Intサービス種類, 0)) Then
                    夜間月間.対象_71_夜間訪問_２４時間通報対応加算 = cVal._1なし()
                End If
                夜間月間.対象_XX_サービス提供体制強化加算 = c夜間事業所.f_Get事象優先_事業所体制_サービス提供体制加算(夜間月間.Intサービス種類, fc.d日付関係.西暦YM_Int(夜間月間.サービス開始日時))
                夜間月間List.Add(夜間月間)
                co.MoveNext()
            End While
        Else
            夜間月間List.Clear()
        End If

        ' Night rows are widened to the whole month with no proration days and code 1111 before
        ' joining the monthly list.
        For Each 夜間 As c月間DB_データ In 夜間月間List
            夜間.対象_XX_日割開始日 = 0
            夜間.対象_XX_日割終了日 = 0
            夜間.対象_サービスコード = "1111"
            複写月間List.Add(夜間)
        Next

        ' Each previous self-pay priority entry is split on "&c_"; index 0 is compared with the
        ' row's office and index 1 with the first two characters of its service kind.
        f自費優先有効 = New Boolean(前月の自費_優先_指定事業所番号.Count - 1) {}
        For idx自費 As Integer = 0 To 前月の自費_優先_指定事業所番号.Count - 1
            Dim 自費優先 As String = 前月の自費_優先_指定事業所番号(idx自費)
            Dim 自費優先項目() As String = Split(Replace(自費優先, "&c_", ","), ",")
            自費優先項目 = fc.s文字関係.RedimPreserve(自費優先項目, 2)

            For Each 週間 As c週間DB_データ In 複写週間List
                With 週間
                    If Mid(自費優先項目(1), 1, 2) = Mid(.対象_サービス種類, 1, 2) AndAlso 自費優先項目(0) = .FK_サービス事業所 Then
                        f自費優先有効(idx自費) = True
                        Exit For
                    End If
                End With
            Next

            For Each 月間 As c月間DB_データ In 複写月間List
                With 月間
                    If Mid(自費優先項目(1), 1, 2) = Mid(.対象_サービス種類, 1, 2) AndAlso 自費優先項目(0) = .FK_サービス事業所 Then
                        f自費優先有効(idx自費) = True
                        Exit For
                    End If
                End With
            Next
        Next

        ' If any entry no longer matches a copied row, all entries are dropped; with no entries,
        ' All returns True and nothing is cleared.
        If Not f自費優先有効.All(Function(flag) flag) Then 前月の自費_優先_指定事業所番号.Clear()

        前月_退院日_13_14 = Nothing
        前月_退院日_63_64 = Nothing
        前月_退院日_16 = Nothing

        ' Discharge dates are taken from the previous month unit, but they are reset and reloaded
        ' from the main row inside the lock.
        If 編集中月単位 IsNot Nothing Then
            前月_退院日_13_14 = 編集中月単位.対象_14_退院日
            前月_退院日_63_64 = 編集中月単位.対象_64_退院日
            前月_退院日_16 = 編集中月単位.対象_16_退院日
        End If

        対象年月Int = fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
        枝番 = 0

        編集中月単位 = c請求_月単位情報.Find(mCmb対象年月リスト, m請求計算情報.請求年月_月初, en.プラン_状態.暫定)
        ' The branch number alternates: an existing provisional plan whose key ends in "_0" makes
        ' the new key end in "_1", and any other suffix gives "_0".
        If 編集中月単位 IsNot Nothing Then
            If InStrRev(編集中月単位.PK_XXメイン, "_") > 0 Then
                枝番 = fc.ToInt(Mid(編集中月単位.PK_XXメイン, InStrRev(編集中月単位.PK_XXメイン, "_") + 1), False)
                If 枝番 = 0 Then
                    枝番 = 1
                Else
                    枝番 = 0
                End If
            End If
        End If

        ' The key has the form user key, "_", year-month, "_", branch number.
        key今月 = mSelected利用者Key & "_" & 対象年月Int & "_" & 枝番

        str備考 = ""
        担当者コード = cash利用者.TantosyaId
        担当者名 = cash利用者.TantosyaSimei
        専門員番号 = cash利用者.TantosyaSenmoninNo

        c福祉用具複写 = New c福祉用具_前月からのスケジュール複写Manager

        ' The lists are reset before the lock, so a failure leaves them empty.
        m請求計算情報.初期化直後_週間プラン_リスト = New List(Of c週間DB_データ)
        m請求計算情報.初期化直後_月間プラン_リスト = New List(Of c月間DB_データ)

        ' From here on, every read and delete uses the lock connection, and the Finally block
        ' commits or cancels it.
        co = FCLib.mLock.LockDB(en.LOCK_TYPE.通常)
        Try
            With co
                ' Existing weekly rows for the new key are deleted first, so creating the same
                ' month again replaces its data.
                .ExecCmd(String.Format("Delete From [{0}] {1} [FK_プラン_メイン] = '{2}'", "T_予定管理_居宅週間", FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(key今月, "'", "''")), False)
                Dim f更新あり As Boolean = False
                .GetRs_Update("T_予定管理_居宅週間", $"[FK_プラン_メイン] = '{Replace(key今月, "'", "''")}'")

                Dim 新月単位 As c請求_月単位情報 = New c請求_月単位情報(mSelected利用者Key, 対象年月Int)

                For Each 週間 As c週間DB_データ In 複写週間List
                    With 週間
                        ' Each copied weekly row gets a new update key, the new main key, and a
                        ' primary key from the row's indexer called with the user's name.
                        .更新キー = Guid.NewGuid().ToString()
                        .FK_プラン_メイン = key今月
                        .PK_プラン_居宅週間 = 週間(m請求計算情報.氏名)
                        Dim c週間事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                        ' The code and office add-ons are recomputed against a blank month unit
                        ' for the new month.
                        .Setサービスコード再計算(新月単位, cash利用者, True, False)
                        .s_再Setサービス事業所体制加算(新月単位)

                        ' One-off add-ons such as initial, discharge-guidance and
                        ' care-coordination add-ons are reset to "1.なし" with their dates cleared,
                        ' so they are not carried into the new month.
                        If 11 = .Intサービス種類 OrElse 61 = .Intサービス種類 OrElse
                            "A1" = Mid(.対象_サービス種類, 1, 2) OrElse "A2" = Mid(.対象_サービス種類, 1, 2) Then
                            .対象_11_初回加算 = "1.なし"
                        End If

                        If 13 = .Intサービス種類 OrElse 63 = .Intサービス種類 Then
                            .対象_13_初回加算 = "1.なし"
                            .対象_13_退院時共同指導加算 = "1.なし"
                            .対象_13_介護連携強化加算 = "1.なし"
                            .対象_13_介護連携強化加算_出席日 = Date.MinValue
                            .対象_13_退院時共同指導加算_指導日 = Date.MinValue
                        End If

                        ' Kinds 76/77 are matched here by converting the full kind string to an
                        ' integer.
                        If 76 = fc.ToInt(.対象_サービス種類, False) OrElse 77 = fc.ToInt(.対象_サービス種類, False) Then
                            .対象_7X_小規模多機能_初期加算 = "1.なし"
                            .対象_7X_退院時共同指導加算 = "1.なし"
                            .対象_7X_退院時共同指導加算_指導日 = Date.MinValue
                        End If

                        If 14 = .Intサービス種類 OrElse 64 = .Intサービス種類 Then
                            .対象_14_訪問介護連携加算 = "1.なし"
                        End If

                        .対象_XX_栄養スクリーニング加算 = "1.なし"

                        If 99 = .Intサービス種類 Then
                            ' Only when the new month is 201910, out-of-insurance prices are
                            ' cleared and the name and unit are refreshed from the master for that
                            ' month.
                            If 対象年月Int = 201910 Then
                                Dim 保険外サービス As cデータ_登録_保険外サービスBase = get保険外サービス(.対象_99_保険外コード, 対象年月Int)
                                .対象_99_単価本体 = ""
                                .対象_99_単価 = ""
                                If "" = 保険外サービス.課金コード Then
                                    .対象_サービスコード名称 = Nothing
                                    .対象_99_サービス単位 = Nothing
                                Else
                                    .対象_サービスコード名称 = 保険外サービス.課金名称
                                    .対象_99_サービス単位 = 保険外サービス.料金計算単位
                                End If
                            End If
                        End If

                        f更新あり = True
                    End With
                Next

                ' Existing monthly rows for the new key are deleted as well.
                .ExecCmd(String.Format("Delete From [{0}] {1} [FK_プラン_メイン] = '{2}'", "T_予定管理_居宅月間", FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(key今月, "'", "''")), False)
                f更新あり = False
                .GetRs_Update("T_予定管理_居宅月間", $"[FK_プラン_メイン] = '{Replace(key今月, "'", "''")}'")

                ' The add-on fields and discharge dates are reset, then reloaded from the previous
                ' plan's main row; at most one row is read.
                a前月_13_緊急時訪問看護加算 = ""
                a前月_13_特別管理加算 = ""
                a前月_13_特別管理加算区分 = ""
                a前月_63_緊急時訪問 = ""
                a前月_63_特別管理 = ""
                a前月_63_特別管理加算区分 = ""
                a前月_16_訪問指導 = ""
                a前月_61_訪問介護費区分 = ""
                a前月_76_緊急時訪問 = ""
                a前月_76_特別管理 = ""
                a前月_76_特別管理加算区分 = ""
                a前月_77_緊急時訪問 = ""
                a前月_77_特別管理 = ""
                a前月_77_特別管理加算区分 = ""
                a前月_77_医療訪問看護減算 = ""

                前月_退院日_13_14 = Nothing
                前月_退院日_63_64 = Nothing
                前月_退院日_16 = Nothing

                If "" <> key前月_旧式 Then
                    For Each ado As FCLib.cAdo In New FCLib.SelectAll(DB_TBL_NAME, $"[PK_プラン_メイン] = '{Replace(key前月_旧式, "'", "''")}'", "", co)
                        a前月_13_緊急時訪問看護加算 = ado.GetString("対象_13_緊急時訪問")
                        a前月_13_特別管理加算 = ado.GetString("対象_13_特別管理")
                        a前月_13_特別管理加算区分 = ado.GetString("対象_13_特別管理加算区分")
                        a前月_16_訪問指導 = ado.GetString("対象_16_訪問指導")
                        a前月_61_訪問介護費区分 = ado.GetString("対象_61_訪問介護費区分")
                        a前月_63_緊急時訪問 = ado.GetString("対象_63_緊急時訪問")
                        a前月_63_特別管理 = ado.GetString("対象_63_特別管理")
                        a前月_63_特別管理加算区分 = ado.GetString("対象_63_特別管理加算区分")
                        a前月_76_緊急時訪問 = ado.GetString("対象_76_緊急時訪問")
                        a前月_76_特別管理 = ado.GetString("対象_76_特別管理")
                        a前月_76_特別管理加算区分 = ado.GetString("対象_76_特別管理加算区分")
                        a前月_77_緊急時訪問 = ado.GetString("対象_77_緊急時訪問")
                        a前月_77_特別管理 = ado.GetString("対象_77_特別管理")
                        a前月_77_特別管理加算区分 = ado.GetString("対象_77_特別管理加算区分")
                        a前月_77_医療訪問看護減算 = ado.GetString("対象_77_医療訪問看護減算")
                        前月_退院日_13_14 = ado.GetDate("対象_14_退院日")
                        前月_退院日_63_64 = ado.GetDate("対象_64_退院日")
                        前月_退院日_16 = ado.GetDate("対象_16_退院日")
                        Exit For
                    Next
                End If

                Dim 展開月間List As New List(Of c月間DB_データ)

                For Each 週間 As c週間DB_データ In 複写週間List
                    週間.FK_プラン_メイン = key今月

                    ' Each copied weekly row is expanded into monthly rows for the billing month;
                    ' these expansions feed the deduplicated monthly list below.
                    Dim 週月展開List As List(Of c月間DB_データ) = c月間DB_データ.Do週月展開(週間, m請求計算情報)
                    For Each 展開月間 As c月間DB_データ In 週月展開List
                        展開月間List.Add(展開月間)
                    Next
                Next

                Dim c加算事業所 As cCashJigyosyo = Nothing

                ' An add-on value is kept only when its office exists and that office's emergency
                ' or special-management setting for the kind is 2; otherwise it is cleared,
                ' together with its class where there is one.
                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_13_緊急時訪問看護加算)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_緊急時加算(13, 0), False)) Then
                    a前月_13_緊急時訪問看護加算 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_13_特別管理加算)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_特別管理加算(13, 0), False)) Then
                    a前月_13_特別管理加算 = ""
                    a前月_13_特別管理加算区分 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_63_緊急時訪問)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_緊急時加算(63, 0), False)) Then
                    a前月_63_緊急時訪問 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_63_特別管理)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_特別管理加算(63, 0), False)) Then
                    a前月_63_特別管理 = ""
                    a前月_63_特別管理加算区分 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_76_緊急時訪問)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_緊急時加算(76, 0), False)) Then
                    a前月_76_緊急時訪問 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_76_特別管理)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_特別管理加算(76, 0), False)) Then
                    a前月_76_特別管理 = ""
                    a前月_76_特別管理加算区分 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_77_緊急時訪問)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_緊急時加算(77, 0), False)) Then
                    a前月_77_緊急時訪問 = ""
                End If

                c加算事業所 = mCashManager.Get_サービス事業所情報_PK_Key(a前月_77_特別管理)
                If Not ("" <> c加算事業所.PK_サービス事業者 AndAlso 2 = fc.ToInt(c加算事業所.f_Get事象優先_事業所体制_訪問看護_特別管理加算(77, 0), False)) Then
                    a前月_77_特別管理 = ""
                    a前月_77_特別管理加算区分 = ""
                End If

                f更新あり = False

                For Each 月間 As c月間DB_データ In 複写月間List
                    With 月間
                        ' Copied monthly rows are reset to cover the whole new month and get new
                        ' keys.
                        .FK_XXメイン = key今月
                        .サービス開始日時 = m請求計算情報.請求年月_月初
                        .サービス終了日時 = fc.d日付関係.月末_最終時間(m請求計算情報.請求年月_月末)
                        .PK_XX居宅月間 = 月間(m請求計算情報.氏名)
                        .更新キー = Guid.NewGuid().ToString()

                        If .Is福祉用具 Then
                            ' Equipment transport cost is always reset to 0.
                            .課金_17_運搬費 = 0

                            If fc.d日付関係.西暦YM_Int(.サービス開始日時) = 201910 Then
                                Dim 用具貸与 As cデータ_登録_用具貸与 = mCashManager.Get用具貸与情報(.対象_17_登録コード)
                                If "" <> 用具貸与.登録コード Then
                                    Dim f個別価格 As Boolean = False
                                    Dim f新価格未設定 As Boolean = False

                                    ' For 201910 equipment, a missing new price or a row price
                                    ' that differs from the master's old price is reported to the
                                    ' equipment manager.
                                    If String.IsNullOrEmpty(用具貸与.価格_201910) Then f新価格未設定 = True

                                    ' When the row still holds the master's old price and a new
                                    ' price exists, the row is moved to the new price.
                                    If .対象_17_貸与品の価格 = fc.ToInt(Trim(用具貸与.価格), False) Then
                                        If Not String.IsNullOrEmpty(用具貸与.価格_201910) Then
                                            .対象_17_貸与品の価格 = fc.ToInt(Trim(用具貸与.価格_201910), False)
                                        End If
                                    Else
                                        f個別価格 = True
                                    End If

                                    If f新価格未設定 OrElse f個別価格 Then
                                        ' Walks each price category, but only adds entries for the
                                        ' categories that apply.
                                        For Each 価格区分 As c福祉用具_前月からのスケジュール複写Manager.複写価格区分 In [Enum].GetValues(GetType(c福祉用具_前月からのスケジュール複写Manager.複写価格区分))
                                            Dim 複写データ As c福祉用具_複写データ = New c福祉用具_複写データ
                                            複写データ.FK_利用者 = .FK_利用者
                                            複写データ.商品コード = .対象_17_商品コード
                                            複写データ.商品名 = .対象_17_商品名
                                            複写データ.価格 = 用具貸与.価格
                                            複写データ.価格_201910 = 用具貸与.価格_201910

                                            If f新価格未設定 AndAlso 価格区分 = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.新価格未設定 Then
                                                複写データ.区分 = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.新価格未設定
                                                c福祉用具複写.AddData(複写データ)
                                            ElseIf f個別価格 AndAlso 価格区分 = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.個別価格設定 Then
                                                複写データ.複写元の価格 = .対象_17_貸与品の価格
                                                複写データ.区分 = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.個別価格設定
                                                c福祉用具複写.AddData(複写データ)
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        End If

                        f更新あり = True
                    End With
                Next

                ' If night base rows were not copied but an expanded kind-71 row has fee class 1,
                ' a single month-long base row is added for that office, and Exit For limits it to
                ' one.
                If Not pre夜間基本スケジュール_ローカルフラグ Then
                    For Each 展開月間 As c月間DB_データ In 展開月間List
                        If 71 = 展開月間.Intサービス種類 AndAlso 1 = fc.ToInt(展開月間.対象_71_夜間訪問_介護費区分, False) Then
                            Dim 夜間基本 As c月間DB_データ = New c月間DB_データ
                            With 夜間基本
                                .更新キー = Guid.NewGuid().ToString()
                                .対象_サービス種類 = 展開月間.対象_サービス種類
                                .FK_XXメイン = 展開月間.FK_XXメイン
                                .FK_サービス事業所 = 展開月間.FK_サービス事業所
                                .FK_利用者 = 展開月間.FK_利用者
                                .サービス開始日時 = fc.d日付関係.月初(展開月間.サービス開始日時)
                                .サービス終了日時 = fc.d日付関係.月末_最終時間(展開月間.サービス終了日時)
                                .PK_XX居宅月間 = 展開月間(m請求計算情報.氏名)

                                Dim 夜間基本単位 As String = ""
                                ' The base row's code comes from the fixed classes "1.(Ⅰ)" and
                                ' "0.基本".
                                Ver4対応_サービスコード.Get_71_ServiceCode("1.(Ⅰ)", "0.基本", Integer.MinValue, Date.MinValue, Date.MinValue, 夜間基本.対象_サービスコード名称, 夜間基本.対象_サービスコード, 夜間基本単位)

                                Dim c夜間基本事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(夜間基本.FK_サービス事業所)
                                夜間基本.対象_XX_介護職員処遇改善加算 = c夜間基本事業所.f_Get事象優先_事業所体制_介護職員処遇改善加算(夜間基本.対象_サービス種類, fc.d日付関係.西暦YM_Int(夜間基本.サービス開始日時))
                                夜間基本.対象_XX_介護職員等特定処遇改善加算 = c夜間基本事業所.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(夜間基本.対象_サービス種類, fc.d日付関係.西暦YM_Int(夜間基本.サービス開始日時))
                                夜間基本.対象_71_夜間訪問_市町村独自加算 = fc.ToInt(c夜間基本事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(夜間基本.Intサービス種類, fc.d日付関係.西暦YM_Int(夜間基本.サービス開始日時)), False)
                                If cVal.Isなし(c夜間基本事業所.f_Get事象優先_事業所体制_夜間訪問_２４時間通報対応加算(夜間基本.Intサービス種類, fc.d日付関係.西暦YM_Int(夜間基本.サービス開始日時))) Then
                                    夜間基本.対象_71_夜間訪問_２４時間通報対応加算 = cVal._1なし()
                                Else
                                    夜間基本.対象_71_夜間訪問_２４時間通報対応加算 = 展開月間.対象_71_夜間訪問_２４時間通報対応加算
                                End If
                                夜間基本.対象_XX_サービス提供体制強化加算 = c夜間基本事業所.f_Get事象優先_事業所体制_サービス提供体制加算(夜間基本.Intサービス種類, fc.d日付関係.西暦YM_Int(夜間基本.サービス開始日時))
                            End With
                            展開月間List.Add(夜間基本)
                            Exit For
                        End If
                    Next
                End If

                ' The existing main row for the new key is deleted before the new month unit is
                ' built.
                .ExecCmd(String.Format("Delete From [{0}] {1} [PK_プラン_メイン] = '{2}'", DB_TBL_NAME, FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(key今月, "'", "''")), False)

                ' IsLoad is cleared on each row handed to m請求計算情報.
                m請求計算情報.初期化直後_週間プラン_リスト = 複写週間List
                For Each 週間 As c週間DB_データ In m請求計算情報.初期化直後_週間プラン_リスト
                    週間.IsLoad = False
                Next

                m請求計算情報.初期化直後_月間プラン_リスト = 複写月間List

                ' Expanded rows are deduplicated: scanning from the end, the first match found for
                ' idx is the last equal row, and only that one is added.
                For idx As Integer = 0 To 展開月間List.Count - 1
                    Dim f先頭 As Boolean = False
                    For idx比較 As Integer = 展開月間List.Count - 1 To 0 Step -1
                        ' For example, equal rows at indices 2, 5 and 7 add only index 7; 99 rows
                        ' compare code, end and office, while other rows compare kind prefix,
                        ' start, end and office.
                        If 99 = 展開月間List(idx).Intサービス種類 AndAlso 99 = 展開月間List(idx比較).Intサービス種類 Then
                            If 展開月間List(idx).対象_99_保険外コード = 展開月間List(idx比較).対象_99_保険外コード AndAlso
                                展開月間List(idx).サービス終了日時 = 展開月間List(idx比較).サービス終了日時 AndAlso
                                展開月間List(idx).サービス終了日時 = 展開月間List(idx比較).サービス終了日時 AndAlso
                                展開月間List(idx).FK_サービス事業所 = 展開月間List(idx比較).FK_サービス事業所 Then
                                If idx = idx比較 Then f先頭 = True
                                Exit For
                            End If
                        Else
                            If Mid(展開月間List(idx).対象_サービス種類, 1, 2) = Mid(展開月間List(idx比較).対象_サービス種類, 1, 2) AndAlso
                                展開月間List(idx).サービス開始日時 = 展開月間List(idx比較).サービス開始日時 AndAlso
                                展開月間List(idx).サービス終了日時 = 展開月間List(idx比較).サービス終了日時 AndAlso
                                展開月間List(idx).FK_サービス事業所 = 展開月間List(idx比較).FK_サービス事業所 Then
                                If idx = idx比較 Then f先頭 = True
                                Exit For
                            End If
                        End If
                    Next
                    If f先頭 Then
                        m請求計算情報.初期化直後_月間プラン_リスト.Add(展開月間List(idx))
                    End If
                Next

                For Each 月間 As c月間DB_データ In m請求計算情報.初期化直後_月間プラン_リスト
                    月間.IsLoad = False
                Next

                ' Anything copied marks the screen for update and, below, puts the new month in
                ' the 暫定 state.
                Me.mIs前月からの複写直後でUpdateをTrueにする = 複写週間List.Count > 0 OrElse 複写月間List.Count > 0

                編集中月単位 = New c請求_月単位情報(mSelected利用者Key, 対象年月Int)
                With 編集中月単位
                    .更新キー = Guid.NewGuid().ToString()
                    .PK_XXメイン = key今月
                    .FK_利用者 = mSelected利用者Key
                    .XX_対象年月 = 対象年月Int

                    ' Own-office status is set only when the month-end insurer record has an
                    ' insured number.
                    Dim k新月の保険者 As cCashHokensyo = cash利用者.GetHokensyoInf(fc.d日付関係.月末(.XX_対象年月_Date), False, "")
                    If "" <> k新月の保険者.HihoNo Then
                        .Is自社 = Not k新月の保険者.IsTajigyosyo
                    End If

                    .XX_状態 = ""
                    If mIs前月からの複写直後でUpdateをTrueにする Then .XX_状態 = "暫定"

                    .ケアプラン_担当者コード = 担当者コード
                    .ケアプラン_担当者名 = 担当者名
                    .ケアプラン_専門員番号 = 専門員番号

                    .対象_13_緊急時訪問 = a前月_13_緊急時訪問看護加算
                    .対象_13_特別管理 = a前月_13_特別管理加算
                    .対象_13_特別管理加算区分 = a前月_13_特別管理加算区分

                    .対象_63_緊急時訪問 = a前月_63_緊急時訪問
                    .対象_63_特別管理 = a前月_63_特別管理
                    .対象_63_特別管理加算区分 = a前月_63_特別管理加算区分

                    .対象_16_訪問指導 = a前月_16_訪問指導
                    .対象_61_訪問介護費区分 = a前月_61_訪問介護費区分

                    ' For 76 and 77, only non-empty previous values overwrite the fields of the
                    ' new month unit.
                    If "" <> a前月_76_緊急時訪問 Then .対象_76_緊急時訪問 = a前月_76_緊急時訪問
                    If "" <> a前月_76_特別管理 Then
                        .対象_76_特別管理 = a前月_76_特別管理
                        .対象_76_特別管理加算区分 = a前月_76_特別管理加算区分
                    End If

                    If "" <> a前月_77_緊急時訪問 Then .対象_77_緊急時訪問 = a前月_77_緊急時訪問
                    If "" <> a前月_77_特別管理 Then
                        .対象_77_特別管理 = a前月_77_特別管理
                        .対象_77_特別管理加算区分 = a前月_77_特別管理加算区分
                    End If
                    If "" <> a前月_77_医療訪問看護減算 Then .対象_77_医療訪問看護減算 = a前月_77_医療訪問看護減算

                    ' A null discharge date falls back to the user's cached date, raised to the
                    ' value returned by k新月の保険者(False) when it is earlier; 63/64 also use
                    ' S14_TaiinBi.
                    If FCLib.mAdo.isNullDate(前月_退院日_13_14) Then
                        前月_退院日_13_14 = cash利用者.S14_TaiinBi
                        If 前月_退院日_13_14 < k新月の保険者(False) Then 前月_退院日_13_14 = k新月の保険者(False)
                    End If

                    If FCLib.mAdo.isNullDate(前月_退院日_16) Then
                        前月_退院日_16 = cash利用者.S16_TaiinBi
                        If 前月_退院日_16 < k新月の保険者(False) Then 前月_退院日_16 = k新月の保険者(False)
                    End If

                    If FCLib.mAdo.isNullDate(前月_退院日_63_64) Then
                        前月_退院日_63_64 = cash利用者.S14_TaiinBi
                        If 前月_退院日_63_64 < k新月の保険者(False) Then 前月_退院日_63_64 = k新月の保険者(False)
                    End If

                    .対象_14_退院日 = 前月_退院日_13_14
                    .対象_64_退院日 = 前月_退院日_63_64
                    .対象_16_退院日 = 前月_退院日_16

                    ' Surviving self-pay entries are rewritten at position idx+1 with field 2 left
                    ' empty; ReDim Preserve guarantees indices 0–6 exist, so
                    ' "A&c_B&c_C&c_D&c_E&c_F" becomes "A&c_B&c_&c_D&c_E&c_F".
                    .自費_優先_指定事業所番号 = ""
                    For idx自費 As Integer = 0 To 前月の自費_優先_指定事業所番号.Count - 1
                        Dim 自費項目() As String = Split(Replace(前月の自費_優先_指定事業所番号(idx自費), "&c_", ","), ",")
                        ReDim Preserve 自費項目(6)
                        If "" <> 自費項目(0) Then
                            .Set自費_優先_指定事業所番号(idx自費 + 1, 自費項目(0) & "&c_" & 自費項目(1) & "&c_&c_" & 自費項目(3) & "&c_" & 自費項目(4) & "&c_" & 自費項目(5))
                        End If
                    Next

                    .区分支給限度基準額 = 前月区分支給限度基準額
                    編集中月単位(-1) = Integer.MinValue

                    ' Per-kind proration flags and day ranges are cleared, so the new month starts
                    ' with no proration.
                    .対象_61_給付単位_日割有無 = False
                    .対象_61_給付単位_日割1_開始日 = 0
                    .対象_61_給付単位_日割1_終了日 = 0
                    .対象_A1_給付単位_日割有無 = False
                    .対象_A1_給付単位_日割1_開始日 = 0
                    .対象_A1_給付単位_日割1_終了日 = 0
                    .対象_A2_給付単位_日割有無 = False
                    .対象_A2_給付単位_日割1_開始日 = 0
                    .対象_A2_給付単位_日割1_終了日 = 0
                    .対象_A3_給付単位_日割有無 = False
                    .対象_A3_給付単位_日割1_開始日 = 0
                    .対象_A3_給付単位_日割1_終了日 = 0
                    .対象_A4_給付単位_日割有無 = False
                    .対象_A4_給付単位_日割1_開始日 = 0
                    .対象_A4_給付単位_日割1_終了日 = 0
                    .対象_65_給付単位_日割有無 = False
                    .対象_65_給付単位_日割1_開始日 = 0
                    .対象_65_給付単位_日割1_終了日 = 0
                    .対象_A5_給付単位_日割有無 = False
                    .対象_A5_給付単位_日割1_開始日 = 0
                    .対象_A5_給付単位_日割1_終了日 = 0
                    .対象_A6_給付単位_日割有無 = False
                    .対象_A6_給付単位_日割1_開始日 = 0
                    .対象_A6_給付単位_日割1_終了日 = 0
                    .対象_A7_給付単位_日割有無 = False
                    .対象_A7_給付単位_日割1_開始日 = 0
                    .対象_A7_給付単位_日割1_終了日 = 0
                    .対象_A8_給付単位_日割有無 = False
                    .対象_A8_給付単位_日割1_開始日 = 0
                    .対象_A8_給付単位_日割1_終了日 = 0
                    .対象_66_給付単位_日割有無 = False
                    .対象_66_給付単位_日割1_開始日 = 0
                    .対象_66_給付単位_日割1_終了日 = 0
                    .対象_71_給付単位_日割有無 = False
                    .対象_71_給付単位_日割1_開始日 = 0
                    .対象_71_給付単位_日割1_終了日 = 0
                    .対象_73_給付単位_日割有無 = False
                    .対象_73_給付単位_日割1_開始日 = 0
                    .対象_73_給付単位_日割1_終了日 = 0
                    .対象_75_給付単位_日割有無 = False
                    .対象_75_給付単位_日割1_開始日 = 0
                    .対象_75_給付単位_日割1_終了日 = 0
                End With
            End With

            ' The medical schedules are copied on the same lock connection, so they are committed
            ' or cancelled together with the rest.
            c医療複写.create医療_前月から複写可能のスケジュール(編集中月単位, m請求計算情報_医療, m請求計算情報, co, key今月)

            If c医療複写.Is医療_更新あり Then mIs前月からの複写直後でUpdateをTrueにする = True

            ' The medical and equipment managers each show their own transition notes.
            c医療複写.showH26年改正_3月から4月複写時の注意メッセージ()
            c福祉用具複写.show令和元年10月改正_9月から10月複写時の注意メッセージ()

            ret = 編集中月単位
            f成功 = True

        Catch ex As Exception
            ' The error is recorded in the log property, and the Finally block then cancels the
            ' lock.
            FCLib.PropLog.ErrCatchMsg = "エラーにより、プランの作成に失敗しました - " & ex.Message & vbCr & ex.StackTrace
        Finally
            ' Success commits the lock; failure cancels it and logs the new key.
            If f成功 Then
                FCLib.mLock.UnLockDB(co, "", Date.MinValue)
            Else
                FCLib.mLock.CancelLockDB(co)
                FCLib.PropLog.ExceptionLog("createプラン()： key=" & key今月 & " ")
            End If
        End Try

        ' Returns the new month unit, or Nothing when the locked section failed.
        Return ret

    End Function

End Class
