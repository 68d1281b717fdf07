' Builds the month's service-provision sheet (提供票) rows for one billing user and reorders the
' merged plan/actual print rows. Make提供票リスト picks the plan or actual sources, may first inject a
' terminal-care schedule and unit-count record for service type 13, 76 or 77, and then hands the
' schedule list to c請求_基本.Make提供票, followed by four remake passes that each replace the list.
' Make提供票リストDammy runs the same start with only the special-area pass and returns the list without
' storing it. f_do市町村加算行スリム化や通所利用減算行や初期加算行の移動 works on a copy of merged rows: it prunes rows, sets
' municipal rows to monthly, and moves 7X initial-addition and reduction rows next to rows of the
' same service type and office.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports System.Collections.Generic
Imports System.Linq
Imports FCLib

    Partial Public Class c請求_利用者情報
        '請求の対象者を設定した時点で DBから取得する

        '個人情報
        '-----------------------------------------------------------------------------------------

        '単位数管理DB　150:居宅介護支援、15:通所介護 31:福祉用具　32:訪問看護 などサービス単位　　1レコード

        '予定月間スケジュール　１回の訪問ごと1レコード


        '印刷用提供票データ。上記リストから生成させる

        '印刷用提供票データ。上記リストから生成させる

        Private Sub s_set日割情報(ByVal i対象日 As DateTime,
                         ByRef o日割_開始日付 As Int32, ByRef o日割_終了日付 As Int32)

            ' Both outputs start at Int32.MinValue and stay there when no mid-month insurance
            ' change applies, so a caller can tell "no split period" apart from a real date.
            o日割_開始日付 = Int32.MinValue '日割日付_開始
            o日割_終了日付 = Int32.MinValue '日割日付_終了
            Dim str日割情報 As String = ""

            ' Any one of the four mid-month change flags (居宅/予防 in either direction) is enough to
            ' split the month at 月途中_変更日.
            If Me.保険証情報.Is月途中_居宅_居宅 OrElse Me.保険証情報.Is月途中_居宅_予防 OrElse
                Me.保険証情報.Is月途中_予防_居宅 OrElse Me.保険証情報.Is月途中_予防_予防 Then
                '月途中などでも（居宅→予防になっている月は）日付が月末日でなく加算行が２行になるため
                '日割りが必要な月途中さんであってもt単位系の行は日割りせず加算行は日割するので此処では処理しない
                '従って　m月単位の単位数、およびm％ 行のための対象期間を設定する
                If fc.d日付関係.日付D_Int(Me.請求年月_月初) <= fc.d日付関係.日付D_Int(i対象日) AndAlso
                    fc.d日付関係.日付D_Int(i対象日) < Me.保険証情報.月途中_変更日 Then
                    '居宅の期間中
                    o日割_開始日付 = fc.d日付関係.日付D_Int(請求年月_月初)
                    ' A target date from the first of the month up to the day before the change
                    ' gets the first period, which ends at 変更日 - 1; every other date gets the
                    ' second period, which starts at 変更日. The change date itself therefore always
                    ' falls in the second period.
                    o日割_終了日付 = Me.保険証情報.月途中_変更日 - 1
                Else
                    'Me.保険証情報.月途中_変更日から予防の単位数が有効になるこの月の
                    '予防時の認定期間中
                    o日割_開始日付 = Me.保険証情報.月途中_変更日
                    ' The second period always runs to the last day of the billing month, in the
                    ' same integer date form as 変更日.
                    o日割_終了日付 = fc.d日付関係.日付D_Int(Me.請求年月_月末)
                End If
            Else
                ' With no mid-month change, the MinValue defaults set above are what the caller
                ' receives.
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' Builds 予定_提供票リスト or 実績_提供票リスト for the month. The source lists are chosen first, a
        ''' terminal-care row may be added to them, and only then are the sheet rows generated, so
        ''' any injected row is included in the output.
        ''' </summary>
        Public Sub Make提供票リスト(ソート順指定 As en.ソート_請求_基本, is予定or実績 As FCLib.en.プランまたは実績,
                              Optional isサービス種別 As Boolean = False)

            ' The plan sources are the default. The month-unit info, schedule list and unit-count
            ' list are swapped together, so the three always come from the same side.
            Dim lis月単位情報 As c請求_月単位情報 = Me.DB月単位情報_プラン

            Dim lis_月間スケジュールX = Me.予定_月間スケジュールリスト
            Dim lis単位数管理DB_データ = Me.DB単位数管理プラン_リスト
            ' Only a value of zero switches to the actual (実績) sources; any other value keeps the
            ' plan sources.
            If is予定or実績 = 0 Then
                lis月単位情報 = Me.DB月単位情報_実績
                lis_月間スケジュールX = Me.実績_月間スケジュールリスト
                lis単位数管理DB_データ = Me.DB単位数管理実績_リスト
            End If

            With lis月単位情報

                ' The terminal-care service type is read as an integer, and zero or less means no
                ' terminal-care row is injected. Of positive values, only 13, 76 and 77 add
                ' anything.
                Dim サービス種類code13_76_77 As Integer = fc.ToInt(.ターミナルケア算定_サービス種類, False)

                If 0 < サービス種類code13_76_77 Then
                    'get からしか呼ばれないので.ターミナルケア算定_サービス種類を変更する必要はなし。
                    'ターミナルケアは (月単位情報では 同時に）実績の訪問看護にしか追加しない

                    If 13 = サービス種類code13_76_77 OrElse "" = .ターミナルケア算定_サービス種類 Then
                        ' Visiting nursing (13) gets a single schedule entry with the death date
                        ' as both its start and its end. It carries the terminal-care office, the
                        ' public-funding list and satellite key, and mostly "1.なし" options.
                        Dim c月間スケジュール13 As New c月間スケジュール13_訪問看護(サービス種類code13_76_77, True, Guid.NewGuid.ToString(),
                                                mCashManager.Get_サービス事業所情報_PK_Key(lis月単位情報.ターミナルケア算定_FK_事業所),
                                                Me.公費リスト, lis月単位情報.ターミナルケア_摘要_死亡日, lis月単位情報.ターミナルケア_摘要_死亡日,
                                                en.訪問看護_時間帯区分.なし, "00.正看護師", "2.あり",
                                                "2.あり", lis月単位情報.ターミナルケア_摘要_死亡日, "1.なし",
                                                "1.なし", "1.なし", "1.なし", "1.なし""1.なし",
                                                "1.なし", "1.なし", "", "", "1.なし", "", 0, Nothing, "", 0, Nothing,
                                                lis月単位情報.ターミナルケア算定_FK_事業所, "1.なし", False, False,
                                                "1.なし", "1.なし", "1.なし", "1.なし", "1.非該当", "1.なし", Nothing,
                                                lis月単位情報.ターミナルケア_FK_サテライト, Nothing)
                        lis_月間スケジュールX.Add(c月間スケジュール13)

                        ' A unit-count record is looked up by office and service type. A new one
                        ' is created only when none exists, so repeated calls do not add
                        ' duplicates for the same office and type.
                        Dim o As c単位数管理DB_データ = c単位数管理DB_データ.Find(lis単位数管理DB_データ, lis月単位情報.ターミナルケア算定_FK_事業所,
                                                                        サービス種類code13_76_77, "", Nothing, "")
                        '別のサービス種別でも ターミナルケア情報は付与できるが 以下の1サービスにしか付与しないので
                        If o Is Nothing Then
                            Dim pk As String = lis月単位情報.PK_XXメイン
                            ' When the month-unit info has no main key, one is built from the user
                            ' key, the billing year-month and "_0". For example, user "U1" with a
                            ' year-month value of 202404 gives "U1_202404_0".
                            If "" = pk Then pk = Me.FK_利用者 & "_" & fc.d日付関係.西暦YM_Int(請求年月_月初) & "_0"

                            o = New c単位数管理DB_データ(pk, Me.FK_利用者, lis月単位情報.ターミナルケア_摘要_死亡日,
                                             サービス種類code13_76_77, lis月単位情報.ターミナルケア算定_FK_事業所, "", Nothing, "")
                            lis単位数管理DB_データ.Add(o)
                        End If


                    ElseIf 76 = サービス種類code13_76_77 Then

                        ' Periodic/on-call nursing care (76) also gets one schedule entry dated on
                        ' the death date. This entry also takes the month-end care level, the
                        ' fixed type 定期巡回_随時対応型訪問介護看護Ⅱ and both treatment-improvement rates from
                        ' the month-unit info.
                        Dim c月間スケジュール76 As New c月間スケジュール76_定期巡回随時訪問介護看護(サービス種類code13_76_77, True, Guid.NewGuid.ToString(),
                                        mCashManager.Get_サービス事業所情報_PK_Key(lis月単位情報.ターミナルケア算定_FK_事業所),
                                        Me.公費リスト, Me.保険証情報.月末の要介護度,
                                        lis月単位情報.ターミナルケア_摘要_死亡日, lis月単位情報.ターミナルケア_摘要_死亡日,
                                        "2.Ⅰ（２）", en.定期巡回随時訪問介護看護サービス種別.定期巡回_随時対応型訪問介護看護Ⅱ, True, "00.正看護師", "2.あり",
                                        "2.該当", lis月単位情報.ターミナルケア_摘要_死亡日, "1.なし",
                                        "1.なし", "1.なし", "1.なし""1.なし", "1.なし", "1.なし", 0, Nothing, "1.なし", 0, Nothing, lis月単位情報.ターミナルケア算定_FK_事業所,
                                        False, 0, 0, Nothing, 1, "", "1.なし", False, False, "", "", lis月単位情報.ターミナルケア_介護職員処遇改善加算, "1.なし", "1.なし", Me.FK_利用者, lis月単位情報.ターミナルケア_介護職員等特定処遇改善加算)

                        lis_月間スケジュールX.Add(c月間スケジュール76)

                        Dim o As c単位数管理DB_データ = c単位数管理DB_データ.Find(lis単位数管理DB_データ, lis月単位情報.ターミナルケア算定_FK_事業所,
                                                                        サービス種類code13_76_77, "", Nothing, "")
                        '別のサービス種別でも ターミナルケア情報は付与できるが 以下の1サービスにしか付与しないので
                        If o Is Nothing Then
                            Dim pk As String = lis月単位情報.PK_XXメイン
                            ' Same key fallback as for type 13, so a created record is keyed
                            ' identically whichever service type triggered it.
                            If "" = pk Then pk = Me.FK_利用者 & "_" & fc.d日付関係.西暦YM_Int(請求年月_月初) & "_0"

                            o = New c単位数管理DB_データ(pk, Me.FK_利用者, lis月単位情報.ターミナルケア_摘要_死亡日,
                                             サービス種類code13_76_77, lis月単位情報.ターミナルケア算定_FK_事業所, "", Nothing, "")
                            lis単位数管理DB_データ.Add(o)
                        End If


                    ElseIf 77 = サービス種類code13_76_77 Then
                        '複合型 も月間スケジュールとしては1レコードにする必要があるため
                        '複合型、訪問の同じレコード持とうと思ったがいったん　やめとく
                        If Not lis_月間スケジュールX.Any(Function(c) c.intサービス種類 = サービス種類code13_76_77) Then
                            'なければ
                            Dim str送信サービス情報(31) As String

                            ' Type 77 is injected only when the schedule list has no type-77 entry
                            ' yet. The entry is assembled from a month DB record that holds the
                            ' terminal-care service code and the 訪問 sub-type.
                            Dim cDB月間情報 As New c月間DB_データ
                            With cDB月間情報
                                .対象_サービス種類 = c請求_基本.Getサービス種類名称(サービス種類code13_76_77, en.Getサービス種類名称_オプション.番号つき, False)
                                .FK_サービス事業所 = lis月単位情報.ターミナルケア算定_FK_事業所
                                .対象_サービスコード = c月間スケジュール77_複合型サービス.Codeターミナルケア加算
                                .対象_7X_小規模多機能_サービス種別 =
          en.enumToString(en.小規模多機能サービス種別.訪問, True)

                                ' The fixed 6:00–7:00 slot on the first of the month only gives
                                ' the record a time span. The death date assigned next is what
                                ' carries the terminal-care date.
                                .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(請求年月_月初) & " 6:00:00")
                                .サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(請求年月_月初) & " 7:00:00")
                                '死亡日の入力があるのなら 僕死亡日が入力されいるはずだが
                                .対象_7X_死亡日 = lis月単位情報.ターミナルケア_摘要_死亡日
                            End With

                            Dim c介護_情報 As New c介護保険_77複合型サービス
                            ' This flag is set before s_set月間スケジュール等To介護保険情報 runs, so the
                            ' conversion already sees a terminal-care-only calculation. It is
                            ' given an empty schedule list plus this one record, and a 32-slot
                            ' string array (indices 0 to 31).
                            c介護_情報._pIsターミナルケアのみ算定 = True

                            c介護_情報.s_set月間スケジュール等To介護保険情報(Me.FK_利用者, False,
                                                                Me.保険証情報.要介護リスト, New List(Of c月間DB_データ), cDB月間情報, lis月単位情報, str送信サービス情報)
                            c介護_情報.db処遇改善加算 = lis月単位情報.ターミナルケア_介護職員処遇改善加算
                            c介護_情報.db特定処遇改善加算 = lis月単位情報.ターミナルケア_介護職員等特定処遇改善加算

                            ' The treatment-improvement rates are copied onto the care info before
                            ' it is wrapped, so the type-77 schedule entry carries them.
                            Dim c月間スケジュール77_複合型 As New c月間スケジュール77_複合型サービス(True, Guid.NewGuid.ToString(), Me.公費リスト, c介護_情報)

                            lis_月間スケジュールX.Add(c月間スケジュール77_複合型)


                            ' Same find-or-create step for the unit-count record as in the other
                            ' two branches.
                            Dim o As c単位数管理DB_データ = c単位数管理DB_データ.Find(lis単位数管理DB_データ, lis月単位情報.ターミナルケア算定_FK_事業所,
                                                                            サービス種類code13_76_77, "", Nothing, "")
                            '別のサービス種別でも ターミナルケア情報は付与できるが 以下の1サービスにしか付与しないので
                            If o Is Nothing Then
                                Dim pk As String = lis月単位情報.PK_XXメイン
                                If "" = pk Then pk = Me.FK_利用者 & "_" & fc.d日付関係.西暦YM_Int(請求年月_月初) & "_0"

                                o = New c単位数管理DB_データ(pk, Me.FK_利用者, lis月単位情報.ターミナルケア_摘要_死亡日,
                                                 サービス種類code13_76_77, lis月単位情報.ターミナルケア算定_FK_事業所, "", Nothing, "")
                                lis単位数管理DB_データ.Add(o)
                            End If
                        End If

                    End If

                End If

                '1か月の サービス種類 と サービスコード 毎に１行として 色々な算定情報を分かりやすいように整理する。 
                Dim c同一建物減算計算 As New c請求_同一建物減算計算
                ' Both calculators are created once per call and used by whichever branch runs
                ' below.
                Dim c共生型計算 As New c請求_共生型計算
                '国保連請求用

                If is予定or実績 = FCLib.en.プランまたは実績.印刷_プラン Then
                    予定_提供票リスト = New List(Of c請求_基本)
                    '１か月の レコードを 請求用のレコードとする。
                    '印刷用と国保連用を同じにする
                    c請求_基本.Make提供票(ソート順指定, lis_月間スケジュールX, 予定_提供票リスト, 公費リスト, isサービス種別)

                    '印刷用と国保連用を同じにする
                    予定_提供票リスト = New_Remake特地加算行_国保連用(lis_月間スケジュールX, 予定_提供票リスト)
                    予定_提供票リスト = New_Remake介護職員処遇改善加算行_国保連用(lis_月間スケジュールX, 予定_提供票リスト)
                    予定_提供票リスト = c共生型計算.New_Remake共生型減算行_国保連用(lis_月間スケジュールX, 予定_提供票リスト, Me.請求年月_月初)
                    予定_提供票リスト = c同一建物減算計算.New_Remake同一建物減算行_国保連用(lis_月間スケジュールX, 予定_提供票リスト, Me.請求年月_月初)
                Else
                    実績_提供票リスト = New List(Of c請求_基本)
                    ' The order is fixed: generate the sheet rows, then the special-area rows,
                    ' treatment-improvement rows, 共生型 reduction rows and same-building reduction
                    ' rows. Each pass receives the previous pass's list and its result replaces
                    ' the stored list.
                    c請求_基本.Make提供票(ソート順指定, lis_月間スケジュールX, 実績_提供票リスト, 公費リスト, isサービス種別)

                    実績_提供票リスト = New_Remake特地加算行_国保連用(lis_月間スケジュールX, 実績_提供票リスト)
                    実績_提供票リスト = New_Remake介護職員処遇改善加算行_国保連用(lis_月間スケジュールX, 実績_提供票リスト)
                    実績_提供票リスト = c共生型計算.New_Remake共生型減算行_国保連用(lis_月間スケジュールX, 実績_提供票リスト, Me.請求年月_月初)
                    実績_提供票リスト = c同一建物減算計算.New_Remake同一建物減算行_国保連用(lis_月間スケジュールX, 実績_提供票リスト, Me.請求年月_月初)

                End If
            End With

        End Sub


        '画面で計画だけを作るので
        Public Function Make提供票リストDammy(ByVal ソート順指定 As en.ソート_請求_基本, ByVal is予定or実績 As FCLib.en.プランまたは実績,
            Optional ByVal isサービス種別 As Boolean = False) As List(Of c請求_基本)

            ' Builds a plan- or actual-side sheet list for screen use and only returns it. The
            ' instance's 予定/実績 sheet lists are never assigned here.
            Dim bet提供票 As New List(Of c請求_基本)
            'ダミーなので、公費リスト、請求年月_月初　をまともなものを渡さない
            If is予定or実績 = FCLib.en.プランまたは実績.印刷_プラン Then
                ' Only the special-area pass runs after generation. Treatment-improvement, 共生型 and
                ' same-building rows are not added to this list.
                c請求_基本.Make提供票(ソート順指定, 予定_月間スケジュールリスト, bet提供票, 公費リスト, isサービス種別)
                bet提供票 = New_Remake特地加算行_国保連用(予定_月間スケジュールリスト, bet提供票)
            Else
                c請求_基本.Make提供票(ソート順指定, 実績_月間スケジュールリスト, bet提供票, 公費リスト, isサービス種別)
                bet提供票 = New_Remake特地加算行_国保連用(実績_月間スケジュールリスト, bet提供票)

            End If

            ' An empty schedule list yields an empty list, unless Make提供票 adds rows on its own.
            Return (bet提供票)


        End Function

        ''' <summary>提供票予定と実績_マージ 時　と　最後に↓を呼ぶことにする</summary>
        ''' <param name="is実績を優先"></param>
        ''' <param name="i印刷用_提供票データ_リスト"></param>
        ''' <remarks></remarks>
        Public Function f_do市町村加算行スリム化や通所利用減算行や初期加算行の移動(is実績を優先 As Boolean, i印刷用_提供票データ_リスト As List(Of 提供票_予定と実績_マージ後の１行)) As List(Of 提供票_予定と実績_マージ後の１行)

            'deldel 番号が逆になってた for は逆でなくて下から上の処理に逆転させないと 変数が効かない
            '通所利用減算行は コピー対象のリストの後ろに持ってくるので 以下のように先にコピーしてから処理する
            Dim lis印刷用_提供票データ_リスト_work As List(Of 提供票_予定と実績_マージ後の１行) = New List(Of 提供票_予定と実績_マージ後の１行)(i印刷用_提供票データ_リスト.ToArray)
            ' The copy keeps the caller's list unchanged. cFor walks the copy from the last
            ' element, so RemoveAt and Insert at _pInt処理中Index only shift rows that have already
            ' been visited.
            Dim fo As cFor(Of 提供票_予定と実績_マージ後の１行) = New cFor(Of 提供票_予定と実績_マージ後の１行)(lis印刷用_提供票データ_リスト_work, cFor(Of 提供票_予定と実績_マージ後の１行).en処理順.最後から)

            ' When actuals have priority, rows with no plan side are kept. Otherwise they are
            ' pruned here.
            If is実績を優先 Then
                '何もしない 移動されるのはどの実績行の始末日でも 通所利用減算行は実績を優先の時は何もしない
            Else
                For Each w提供票_予定と実績_マージ後の１行 As 提供票_予定と実績_マージ後の１行 In fo
                    ' A row is dropped if it has no plan sheet at all, or if its plan sheet has
                    ' both an empty office key and an empty service code.
                    If w提供票_予定と実績_マージ後の１行.予定_提供票 Is Nothing OrElse
                         ("" = w提供票_予定と実績_マージ後の１行.予定_提供票.FK_事業所 AndAlso
                          "" = w提供票_予定と実績_マージ後の１行.予定_提供票.サービスコード) Then
                        lis印刷用_提供票データ_リスト_work.Remove(w提供票_予定と実績_マージ後の１行)
                        Continue For
                    End If
                Next
            End If
            '上記で予定にも実績にもないものが削除されているので
            '以外に
            fo = New cFor(Of 提供票_予定と実績_マージ後の１行)(lis印刷用_提供票データ_リスト_work, cFor(Of 提供票_予定と実績_マージ後の１行).en処理順.最後から)
            '市町村加算行を統合する前に 処置する

            For Each w提供票_予定と実績_マージ後の１行 In fo
                ' Each row is judged on its actual info where possible, as chosen by is実績を優先.
                ' Changes to 算定単位 below are made on that object.
                Dim w優先の実績予定の情報 As c請求_基本 = w提供票_予定と実績_マージ後の１行._Getできる限り実績の情報(is実績を優先)
                With w優先の実績予定の情報

                    ' Only type-76 municipal-addition rows are handled. When the row's first
                    ' 公費含む回数 entry is non-zero, it is kept and set to monthly.
                    If 76 = .intサービス種類 AndAlso .Is市町村独自加算行 Then
                        ' With a zero count under actual priority, the row is removed only if a
                        ' plan side exists and also has a zero count. If either condition fails,
                        ' the row is kept as monthly. Without actual priority, a zero-count row is
                        ' always removed.
                        If 0 = .公費含む回数(0) Then
                            If is実績を優先 Then
                                If (Not w提供票_予定と実績_マージ後の１行.予定_提供票 Is Nothing) AndAlso
                                     0 = w提供票_予定と実績_マージ後の１行.予定_提供票.公費含む回数(0) Then
                                    '予定に同様の行あればとりあえず実績から削除
                                    lis印刷用_提供票データ_リスト_work.RemoveAt(fo._pInt処理中Index)

                                Else
                                    w優先の実績予定の情報.算定単位 = en.スケジュール_算定単位.一月につき
                                End If


                            Else
                                'ありえない  実績がなくて 予定が発生している事業所コードの行
                                lis印刷用_提供票データ_リスト_work.RemoveAt(fo._pInt処理中Index)
                            End If
                        Else
                            w優先の実績予定の情報.算定単位 = en.スケジュール_算定単位.一月につき

                        End If

                    End If

                End With
            Next
            '初期加算行や 通所利用減算行は 予定も実績もないものも 作成をおこなうので上記の処理は必要
            Dim li作成された初期加算行や通所利用減算行 As New List(Of 提供票_予定と実績_マージ後の１行)
            Dim w優先の実績予定の情報x As c請求_基本

            ' Collects every row whose preferred info is a 7X reduction row or a 7X
            ' initial-addition row. These rows are lifted out and reinserted below.
            For Each w提供票_予定と実績_マージ後の１行 As 提供票_予定と実績_マージ後の１行 In lis印刷用_提供票データ_リスト_work

                w優先の実績予定の情報x = w提供票_予定と実績_マージ後の１行._Getできる限り実績の情報(is実績を優先)
                If w優先の実績予定の情報x.Is地域密着型_7X_減算独立行 OrElse w優先の実績予定の情報x.Is地域密着型_7X_初期加算行 Then
                    li作成された初期加算行や通所利用減算行.Add(w提供票_予定と実績_マージ後の１行)
                    '初期加算行と 通所利用減算行の時は 本来の日付ではなく 初期加算行になった実績に移動させなければならない
                End If
            Next

            ' A fresh cFor is needed because the list was changed above and the walk starts again
            ' from the end.
            fo = New cFor(Of 提供票_予定と実績_マージ後の１行)(lis印刷用_提供票データ_リスト_work, cFor(Of 提供票_予定と実績_マージ後の１行).en処理順.最後から)

            '作成された初期加算行や通所利用減算行は　本来の日付の行から削除して
            For Each w今悲先に始末した1行 In fo
                For Each w作成された初期加算行や通所利用減算行 As 提供票_予定と実績_マージ後の１行 In li作成された初期加算行や通所利用減算行
                    ' Each collected row is removed from its original position, matched with
                    ' Equals. The inner loop exits on the first match, so each walk step removes
                    ' at most one row.
                    If w今悲先に始末した1行.Equals(w作成された初期加算行や通所利用減算行) Then
                        lis印刷用_提供票データ_リスト_work.RemoveAt(fo._pInt処理中Index)
                        Exit For
                    End If
                Next
            Next


            ' Holds the office key of the row the moved row was placed after. It stays empty when
            ' no ordinary row of the same type and office exists.
            Dim 初期加算行を挿入するサービスコード As String '移動される通所利用減算行と 同じサービス種類ですでに移動している初期加算行があるか調べるとき用

            '処遇改善加算行の位置
            Dim i処遇改善加算行 As Integer
            Dim i特定処遇改善加算行 As Integer
            Dim w移動する行の情報 As c請求_基本
            For Each w通所利用減算行 As 提供票_予定と実績_マージ後の１行 In li作成された初期加算行や通所利用減算行
                w移動する行の情報 = w通所利用減算行._Getできる限り実績の情報(is実績を優先)

                初期加算行を挿入するサービスコード = ""
                ' Both indices are reset for each moved row. Because the scan runs from the end
                ' and overwrites them, each one ends up holding the topmost matching row.
                i処遇改善加算行 = -1
                i特定処遇改善加算行 = -1

                fo = New cFor(Of 提供票_予定と実績_マージ後の１行)(lis印刷用_提供票データ_リスト_work, cFor(Of 提供票_予定と実績_マージ後の１行).en処理順.最後から)
                For Each w提供票_予定と実績_マージ後の１行 As 提供票_予定と実績_マージ後の１行 In fo
                    Dim w提供票_その行の情報 As c請求_基本 = w提供票_予定と実績_マージ後の１行._Getできる限り実績の情報(is実績を優先)

                    ' A candidate row must match both the service type and the office of the moved
                    ' row, and must not be a special-area or mountain-area row.
                    If (w移動する行の情報.intサービス種類 = w提供票_その行の情報.intサービス種類 AndAlso
                        w移動する行の情報.FK_事業所 = w提供票_その行の情報.FK_事業所 AndAlso
                            (w提供票_その行の情報.Is特地加算行や中山間地域行 = False)) Then
                        ' Treatment-improvement rows are only noted as fallback insertion points,
                        ' and the scan continues past them.
                        If w提供票_その行の情報.Is介護職員処遇改善加算行 Then
                            i処遇改善加算行 = fo._pInt処理中Index


                        ElseIf w提供票_その行の情報.Is介護職員等特定処遇改善加算行 Then
                            i特定処遇改善加算行 = fo._pInt処理中Index

                        Else
                            '特地加算行や中山間地加算行の下次の行が月間計1行目
                            '上記では　通所介護の場合初期加算行が通所介護として　末尾に追加されて印刷される
                            '通所利用減算行の後　本当は最初に追加したいのだがリストの一番上に追加できないので
                            'とにかく通所利用減算行の前に追加する。 続けて まだ初期加算行追加作業が発生するかもしれないので
                            '初期加算行を挿入するサービスコード = to (li作成された初期加算行や通所利用減算行の下の行)
                            lis印刷用_提供票データ_リスト_work.Insert(fo._pInt処理中Index + 1, w通所利用減算行)
                            初期加算行を挿入するサービスコード = w提供票_その行の情報.FK_事業所
                            ' The first ordinary match from the end is the lowest such row in the
                            ' list. Inserting at its index + 1 places the moved row directly below
                            ' it: a match at 4 puts the moved row at 5.
                            Exit For
                        End If
                    End If
                Next '↑ loopの結果 初期加算行を挿入するサービスコードが 決定している


                ' The fallback applies only when no ordinary row of the same type and office was
                ' found.
                If ("" = 初期加算行を挿入するサービスコード) Then
                    For Each w作成された行 As 提供票_予定と実績_マージ後の１行 In li作成された初期加算行や通所利用減算行
                        Dim w提供票_その行の情報 As c請求_基本 = w作成された行._Getできる限り実績の情報(is実績を優先)

                        ' When an entry in the collected list shares the moved row's office, the
                        ' moved row is placed and the loop ends.
                        If (w移動する行の情報.FK_事業所 = w提供票_その行の情報.FK_事業所) Then
                            If (0 <= i処遇改善加算行) Then
                                ' Inserting at the noted index places the moved row directly above
                                ' that treatment-improvement row. The 特定 row index is used only
                                ' when no 処遇改善 row was seen.
                                lis印刷用_提供票データ_リスト_work.Insert(i処遇改善加算行, w通所利用減算行)
                            ElseIf (0 <= i特定処遇改善加算行) Then
                                lis印刷用_提供票データ_リスト_work.Insert(i特定処遇改善加算行, w通所利用減算行)
                            Else
                                ' With neither addition row found, the moved row goes to the end
                                ' of the list.
                                lis印刷用_提供票データ_リスト_work.Add(w通所利用減算行)
                            End If
                            Exit For
                        End If
                    Next
                End If

            Next

            ' The returned list is the reworked copy, and the caller's list is left unchanged.
            Return (lis印刷用_提供票データ_リスト_work)
        End Function

    End Class

