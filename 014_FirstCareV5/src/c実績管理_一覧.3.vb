' Builds the monthly service-results list for this screen, decides which rows are shown, and fills
' in per-user figures. Make初期データリスト reads the month's results rows joined to their unit-count rows
' and drops users according to the running mode. It then merges each user's medical billing rows,
' optionally collapses or groups the rows, sorts them, and sets the care and medical result flags
' before handing the list to 一覧データリスト. The build ends by calling make一覧_補助情報リスト, so it must run
' before SetData1行分 and Is条件_一致, which read m一覧_補助情報リスト and the built list. clearTotal and
' addTotal reset and accumulate the six running totals from helper entries.
Imports FcCalender.FcCalender.c実績関連
Imports FcCalender.Ui
Imports BelriTix
Imports FCLib
Imports FCLib.CF_util
Imports FirstCareV5.Ui.cf_DataGridView
Imports GrapeCity.ActiveReports
Imports FcCalender.clsPrint

Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス


    ''' <summary>
    ''' 初期データリストを作る
    ''' </summary>
    ''' <param name="LoadList"></param>
    ''' <remarks></remarks>
    Public Overrides Sub Make初期データリスト(ByVal LoadList() As Object)
        ' The list is rebuilt from scratch on every call, so rows from an earlier month or mode
        ' never survive a reload.
        Me.m一覧表示_データリスト = New List(Of c一覧表示_データクラス)

        ' Starts at -1 so the first newly created row receives row index 0, the next 1, and so on.
        Dim cSort利用者ID As Integer = -1

        Dim mAdo As cAdo
        ' The same ADO object serves the care-results cursor and, later, the medical SelectAll
        ' loop, and every unqualified dot call inside the With block goes to it.
        mAdo = fc.AdoObj_Seq

        'SQL Build
        Dim sqlSelect As String
        ' The unit-count table's update key is aliased so it stays distinct after selecting M.*
        ' and K.* together. FK_利用者 is aliased as 利用者 for the cache lookup, and レコード更新情報 as 最新更新日時
        ' for the display date.
        sqlSelect = "Select M.*, K.*, K.[更新キー] As [実績単位数TBL_更新キー], M.[FK_利用者] As [利用者], M.[レコード更新情報] As [最新更新日時] "
        Dim sqlSelect追加 As String = ""

        ' The left join keeps results rows that have no unit-count row, and only non-deleted
        ' unit-count rows of the same month and user are attached. Ordering by user keeps each
        ' user's rows adjacent.
        Dim sql As String = sqlSelect & sqlSelect追加 _
            & " From {0} M Left Outer Join {3} K On K.[レコード削除情報] Is Null And K.[年月] = [実績_対象年月] And K.[FK_利用者] = M.[FK_利用者] {1} [実績_対象年月] = '{2}' Order By M.[FK_利用者]"
        ' The placeholders are filled in this order: {0} is the results table, {1} is the WHERE
        ' fragment built for alias M, {2} is the base year-month as an integer, and {3} is the
        ' unit-count table.
        Dim target_sql As String = String.Format(sql, "T_実績管理_月単位情報", mAdo.AdoMakeSqlWhere("M", False), fc.d日付関係.西暦YM_Int(Option基準年月), "T_実績管理_単位数管理")

        With mAdo
            .GetRs(target_sql)

#Region "介護データ"
            'Main_Dic作成
            Do Until .EOF

                Dim mCash利用者 As cCashRiyosya
                ' Looks up the user in the cache by the aliased 利用者 column, once per row.
                mCash利用者 = mCashManager.Get利用者情報(.GetString("利用者"))

                ' The insurer information for the base month decides the skip rules below and
                ' several display flags.
                Dim mCash保険者 As cCashHokensyo = mCash利用者.GetHokensyoInf(Option基準年月, False, "")


                If fc.Is居宅支援モード Then
                    ' In home-support mode, rows for users belonging to another office, or with no
                    ' insured number, are skipped. Every skip calls MoveNext before Continue Do,
                    ' or the loop would stay on the same row forever.
                    If mCash保険者.IsTajigyosyo = True OrElse "" = mCash保険者.HihoNo Then
                        .MoveNext()
                        Continue Do
                    End If
                End If

                '他自治体へ措置変更した場合に表示しないようにする
                If fc.Isサービス提供モード Then
                    ' With no care insured number, the row is kept only if the month has medical
                    ' insured entries or, failing that, medical public-expense entries.
                    If "" = mCash保険者.HihoNo Then
                        Dim msCash医療保険者_被保険者情報 = mCash利用者.GetHokensyoInf_IryoN(Option基準年月)                           '（死後の契約解除ロジックに依る）情報が取得出来たらリスト反映
                        If msCash医療保険者_被保険者情報 Is Nothing OrElse 0 = msCash医療保険者_被保険者情報.Count Then           '情報が取得出来なかったら終了
                            Dim msCash医療公費情報 = mCash利用者.GetKohiInf_IryoN(Option基準年月, Nothing, 190001)
                            If msCash医療公費情報 Is Nothing OrElse 0 = msCash医療公費情報.Count Then                                 '情報が取得出来なかったら終了
                                .MoveNext()
                                Continue Do
                            End If
                        End If
                    End If

                    'サービス提供事業所が自社でない場合は、表示しない
                    If False = mCashManager.Get自社情報.Is自社_サービス提供事業所(.GetString("サービス種類コード"), .GetString("FK_サービス提供事業所番号")) Then
                        .MoveNext()
                        Continue Do
                    End If
                End If


                ' For any service type code other than 99, a row whose current-month units are
                ' zero is skipped. Code 99 rows are kept even with zero units.
                If 99 <> fc.ToInt(.GetString("サービス種類コード"), False) Then
                    If 0 = .Null2Int(.GetInt("訪通_当月単位数")) Then
                        Debug.Print("当月単位数=0：" & mCash利用者.simei & " " & mCash利用者.PK_Key)
                        .MoveNext()
                        Continue Do
                    End If
                End If

                ' The returned item is keyed by user, office, service type and service code. Its
                ' empty internal keys below are what mark it as freshly created.
                Dim C一覧 = create一覧表示_データリスト(.GetString("利用者"), .GetString("FK_サービス提供事業所番号"), .GetString("サービス種類コード"), .GetString("サービスコード"))

                ' A fresh item gets the next sequential row index. For example, the third fresh
                ' item gets index 2.
                If "" = C一覧.内部キー_FK_事業者 AndAlso "" = C一覧.内部キー_FK_利用者 Then
                    cSort利用者ID += 1
                    C一覧.行Index = cSort利用者ID
                End If
                C一覧.Is他事業所 = mCash保険者.IsTajigyosyo
                C一覧.内部キー_FK_利用者 = mCash利用者.PK_Key
                C一覧.表示用_プラン状態 = .GetString("実績_状態")

                '請求外の時の処理
                C一覧.表示用_請求対象外 = .GetBoolean("請求外フラグ")


                C一覧.表示用_更新日時 = .GetDate("最新更新日時")

                C一覧.表示用_初回加算 = .GetString("居宅介護支援_初回加算")
                C一覧.表示用_運営減算 = .GetString("H15_43_運営基準減算")

                ' Null unit values become 0 through Null2Int here and in every amount read below.
                C一覧.表示用_利用単位数 = .Null2Int(.GetInt("訪通_当月単位数"))

                If "" <> sqlSelect追加 Then
                    C一覧.表示用_計画単位数 = .Null2Int(.GetInt("計画単位数"))
                End If

                If "０７" = mCash利用者.Mei Then
                    Debug.Print("０７ = " & C一覧.表示用_利用単位数)
                End If

                ' For medical visit nursing with aggregation type 2, all care units and amounts
                ' are zeroed, so only medical figures count later.
                If m認証.Is医療訪問看護 AndAlso 2 = m集計タイプ_介護と医療 Then
                    C一覧.表示用_給付単位数 = 0
                    C一覧.表示用_制限給付単位数 = 0
                    C一覧.表示用_自費単位数 = 0
                    C一覧.表示用_保険負担額 = 0
                    C一覧.表示用_公費負担額 = 0
                    C一覧.表示用_利用者負担額 = 0
                Else
                    C一覧.表示用_給付単位数 = .Null2Int(.GetInt("訪通_保険対象_当月単位数"))
                    C一覧.表示用_制限給付単位数 = C一覧.表示用_給付単位数
                    C一覧.表示用_自費単位数 = .Null2Int(.GetInt("自費分振分け単位数"))

                    C一覧.表示用_保険負担額 = .Null2Int(.GetInt("訪通_保険負担分_金額"))
                    C一覧.表示用_公費負担額 = .Null2Int(.GetInt("訪通_公費負担分_金額"))
                    ' A negative user charge is clamped to 0. Whenever the charge ends up 0, the
                    ' other-charge amount is added. For example, -50 becomes 0, and with an other
                    ' charge of 300 the shown charge is 300.
                    C一覧.表示用_利用者負担額 = Math.Max(0, .Null2Int(.GetInt("訪通_利用者負担分_金額")))
                    If 0 = C一覧.表示用_利用者負担額 Then
                        C一覧.表示用_利用者負担額 += .Null2Int(.GetInt("訪通_その他課金_金額"))
                    End If
                End If

                '(仮担当者) [_] 具体的には 支援所：居宅サービス計画書_作成者コード、サ提：請求先基本情報_担当者コード
                C一覧.一覧表示用_担当者ID = .GetString("ケアプラン_担当者コード")

                C一覧.総合事業_定率定額_サービスコード = .GetString("サービスコード")

                Dim mj_comma() As String
                Dim mj_and() As String
                Dim mj_list() As String
                ' Each decoded entry has its "&c_" separators turned into commas and is split into
                ' an office key and a service-type part. RedimPreserve guarantees two elements, so
                ' mBuf(1) always exists. Entries whose second part is not exactly two characters
                ' leave Nothing in both arrays at that position.
                mj_list = c請求_月単位情報.Get自費_優先_指定事業所番号Array(fc.s文字関係.DecodeChar(.GetString("自費_優先_指定事業所番号"), True)) '削除時にカンマが余分に残ってしまったデータ対策
                ReDim mj_comma(mj_list.Length - 1)
                ReDim mj_and(mj_list.Length - 1)
                For i As Integer = 0 To mj_list.Length - 1
                    Dim mBuf() As String = fc.s文字関係.RedimPreserve(Split(Replace(mj_list(i), "&c_", ","), ","), 1)
                    If Len(mBuf(1)) = 2 Then
                        mj_comma(i) = mBuf(0)
                        mj_and(i) = mBuf(1)
                    End If
                Next

                データセット_キャッシュ利用者(mCash利用者, C一覧)


                Dim mCashJigyosyo As cCashJigyosyo = Nothing
                ' In the per-user list the reading is just the kana surname and given name. The
                ' other views also carry the two-character service type.
                If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
                    'データセットを構成して渡す部分(よみと結合キー) 集計なし：[明細タブ]
                    C一覧.よみ = mCash利用者.KanaSei & " " & mCash利用者.KanaMei
                Else
                    C一覧.表示用_サービス種類 = Mid(.GetString("サービス種類コード"), 1, 2)

                    If fc.Is居宅支援モード Then
#Region "居宅"
                        mCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.GetString("FK_サービス提供事業所番号"))

                        ' The surname and given name are each padded with spaces and cut to 10
                        ' characters, so the sort keys line up. For example, a three-character
                        ' surname becomes those 3 characters plus 7 spaces, and longer names are
                        ' truncated.
                        If 実績一覧画面ID = en.実績一覧画面.利用者_事業者別 Then
                            'データセットを構成して渡す部分(よみと結合キー) 集計なし：[利用者-事業者別]
                            C一覧.よみ = Mid(mCash利用者.KanaSei & "        ", 1, 10) & " " & Mid(mCash利用者.KanaMei & "        ", 1, 10) & "_" & C一覧.表示用_サービス種類 _
                            & "_" & mCashJigyosyo.名称_フリガナ
                        Else
                            'データセットを構成して渡す部分(よみと結合キー) 集計なし：[事業者別]
                            C一覧.よみ = _
                                mCashJigyosyo.名称_フリガナ & "_" & mCashJigyosyo.事業所番号 & "_" & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(mCash利用者.KanaSei) & " " & mCash利用者.KanaMei & "_" & C一覧.表示用_サービス種類
                        End If


                        ' The office key set here is what the own-expense priority loop below
                        ' compares against.
                        C一覧.内部キー_FK_事業者 = mCashJigyosyo.PK_サービス事業者

                        C一覧.表示用_事業所番号 = mCashJigyosyo.事業所番号


                        C一覧.表示用_事業所名 = mCashJigyosyo.GetKobetuMeisyo(C一覧.表示用_サービス種類)

                        C一覧.表示用_実施チェック = .GetBoolean("実績回収")

                        ' Integer.MinValue means no priority. Otherwise the value is the 1-based
                        ' position of the first entry whose office key and two-character service
                        ' type both match. For example, a match on the second entry gives 2.
                        C一覧.表示用_自費優先 = Integer.MinValue
                        For i As Integer = 0 To mj_comma.Length - 1
                            If C一覧.内部キー_FK_事業者 = mj_comma(i) AndAlso Mid(C一覧.表示用_サービス種類, 1, 2) = mj_and(i) Then
                                C一覧.表示用_自費優先 = i + 1
                                Exit For
                            End If
                        Next
#End Region
                    Else
#Region "サービス提供事業所"
                        ' The service type used for the office lookup follows the insurer flags:
                        ' IsYobo gives "46", otherwise IsJigyoTaisyo gives "AF", otherwise "43".
                        Dim サービス種類_Int32 As String = IIf(mCash保険者.IsYobo, "46", IIf(mCash保険者.IsJigyoTaisyo, "AF", "43")).ToString

                        Dim 事業所番号 As String = ""
                        Dim 自社連番 As String = ""
                        ' Fills 事業所番号 and 自社連番 from the type and the designated office number, and
                        ' the office number then fetches the cached office.
                        Call mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類_Int32, mCash保険者.SiteiJigyosyoNo43_Jno, 事業所番号, 自社連番, False, "", "", True)
                        mCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(事業所番号)

                        C一覧.よみ = mCashJigyosyo.名称_フリガナ & "_" & mCashJigyosyo.事業所番号 & "_" & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(mCash利用者.KanaSei) & " " & mCash利用者.KanaMei & "_" & C一覧.表示用_サービス種類

                        C一覧.内部キー_FK_事業者 = mCashJigyosyo.PK_サービス事業者

                        C一覧.表示用_事業所番号 = mCashJigyosyo.事業所番号


                        C一覧.表示用_事業所名 = mCashJigyosyo.GetKobetuMeisyo(サービス種類_Int32)

                        C一覧.表示用_実施チェック = .GetBoolean("サービス提供_実績回収")
#End Region
                    End If
                    ' Unit-count table update keys are kept only for the views other than the
                    ' per-user list.
                    C一覧.内部キー_実績単位数TBL_更新キー = .GetString("実績単位数TBL_更新キー")

                End If
                Me.m一覧表示_データリスト.Add(C一覧)

                ' Advancing at the end of the body pairs with the MoveNext calls before each
                ' Continue Do above.
                .MoveNext()
            Loop
#End Region


#Region "医療データ"
            '保険
            '公費
            For Each m As FCLib.cAdo In New FCLib.SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.プラン), String.Format("[対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(Option基準年月)), "", mAdo)
                ' Medical rows merge into the first existing item for the same user, so their
                ' amounts add to the care row already built.
                Dim cItem As c一覧表示_データクラス = find一覧_補助情報リスト(.GetString("FK_利用者"))


                ' A user with no care row gets a new medical-only item, subject to the same
                ' insured-number and public-expense checks used for care rows.
                If Nothing Is cItem Then
                    cItem = New c一覧表示_データクラス
                    cItem.内部キー_FK_利用者 = .GetString("FK_利用者")
                    cItem.表示用_プラン状態 = ""

                    cItem.利用者キャッシュデータ = mCashManager.Get利用者情報(cItem.内部キー_FK_利用者)
                    cItem.被保険者証データ = cItem.利用者キャッシュデータ.GetHokensyoInf(Option基準年月, False, "")
                    If "" = cItem.被保険者証データ.HihoNo Then   'サービス提供事業所でのデータ取得時、当月使用中の被保険者証がない場合
                        If fc.Is居宅支援モード Then
                            Continue For
                        Else
                            Dim msCash医療保険者_被保険者情報 = cItem.利用者キャッシュデータ.GetHokensyoInf_IryoN(Option基準年月)                           '（死後の契約解除ロジックに依る）情報が取得出来たらリスト反映
                            Dim msCash医療公費情報 = cItem.利用者キャッシュデータ.GetKohiInf_IryoN(Option基準年月, Nothing, 190001)

                            If 0 < msCash医療保険者_被保険者情報.Count Then
                            ElseIf Not msCash医療公費情報 Is Nothing AndAlso 0 < msCash医療公費情報.Count Then   '[医療の特例対応]
                            Else
                                Continue For
                            End If
                        End If
                    Else
                        If fc.Is居宅支援モード AndAlso cItem.被保険者証データ.IsTajigyosyo Then
                            Continue For
                        End If

                        ' The plan status comes from the medical row only when a care insured
                        ' number exists. Otherwise it stays blank.
                        cItem.表示用_プラン状態 = .GetString("状態")

                        '事業所
                        Dim mJigyosyoNO43 As Integer
                        ' The office lookup code is 63 when IsYobo, otherwise 13.
                        mJigyosyoNO43 = IIf(cItem.被保険者証データ.IsYobo, 63, 13)


                        Dim 事業所番号 As String = ""
                        Dim 自社連番 As String = ""
                        Call mCashManager.Get_サービス事業所情報_JigyosyoNo(mJigyosyoNO43, cItem.被保険者証データ.SiteiJigyosyoNo43_Jno, 事業所番号, 自社連番, False, "", "", True)
                        Dim mCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(事業所番号)

                        cItem.よみ = mCashJigyosyo.名称_フリガナ & "_" & mCashJigyosyo.事業所番号 & "_" & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(cItem.利用者キャッシュデータ.KanaSei) & " " & cItem.利用者キャッシュデータ.KanaMei & "_" & cItem.表示用_サービス種類

                        cItem.内部キー_FK_事業者 = mCashJigyosyo.PK_サービス事業者

                        cItem.表示用_事業所番号 = mCashJigyosyo.事業所番号

                        cItem.表示用_事業所名 = mCashJigyosyo.GetKobetuMeisyo(mJigyosyoNO43)
                    End If

                    ' New medical-only items start with zero care amounts and are marked Is医療, so
                    ' only the medical sums below feed their totals.
                    cItem.Is他事業所 = cItem.被保険者証データ.IsTajigyosyo
                    cItem.要介護度 = cItem.被保険者証データ.Yokaigodo
                    cItem.申請区分 = cItem.被保険者証データ.SinseiKubun
                    cItem.表示用_更新日時 = .GetDate("レコード更新情報")

                    cItem.表示用_保険負担額 = 0
                    cItem.表示用_利用者負担額 = 0
                    cItem.表示用_公費負担額 = 0
                    cItem.Is医療 = True

                    cItem.表示用_請求対象外 = .GetBoolean("請求外フラグ")

                    Me.m一覧表示_データリスト.Add(cItem)
                End If

                ' For medical visit nursing with aggregation type 1, neither the dates nor the
                ' amounts of medical rows are accumulated.
                If m認証.Is医療訪問看護 AndAlso 1 = m集計タイプ_介護と医療 Then
                    Continue For
                Else
                    '継続
                End If

                Dim s最新更新日時 As Date = .GetDate("レコード更新情報")
                ' Keeps the latest update date across the user's care and medical rows.
                If cItem.表示用_更新日時 < s最新更新日時 Then cItem.表示用_更新日時 = s最新更新日時

                If m認証.Is医療訪問看護 AndAlso 2 = m集計タイプ_介護と医療 Then
                    ' Under type 2 this row's date replaces the kept one even when it is earlier.
                    cItem.表示用_更新日時 = s最新更新日時  'サービス提供事業所 既存の表示ルールに逆らって利用者負担額0でも更新日時を取得
                Else
                    '継続
                End If

                ' Sums across every medical row of the user. For example, two rows of 1000 and 500
                ' give 1500.
                cItem.医療用_保険負担額 += .Null2Int(.GetInt("保険給付額"))

                cItem.医療用_利用者負担額 += .Null2Int(.GetInt("利用者負担額"))

                cItem.医療用_公費負担額 += .Null2Int(.GetInt("公費請求額"))
            Next
#End Region



            ' The per-user list is collapsed to one row per user. Each old row is requested again
            ' with an empty office and service type, so rows of the same user return the same item
            ' and their figures add up.
            If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
                Dim mOld一覧表示_データリスト = Me.m一覧表示_データリスト
                Me.m一覧表示_データリスト = New List(Of c一覧表示_データクラス)

                For Each m As c一覧表示_データクラス In mOld一覧表示_データリスト
                    Dim mjigyousyo_FK_事業者 As String = ""
                    Dim mServiceType As String = ""

                    If 実績一覧画面ID <> en.実績一覧画面.利用者別一覧 Then  '★明細の時も無視する
                        mServiceType = m.表示用_サービス種類
                        mjigyousyo_FK_事業者 = m.内部キー_FK_事業者
                    End If

                    Dim curUser = create一覧表示_データリスト(m.内部キー_FK_利用者, mjigyousyo_FK_事業者, mServiceType, m.総合事業_定率定額_サービスコード)
                    curUser.よみ = m.よみ
                    curUser.Is他事業所 = m.Is他事業所
                    curUser.表示用_プラン状態 = m.表示用_プラン状態
                    '請求外の時の処理
                    curUser.表示用_請求対象外 = m.表示用_請求対象外
                    curUser.表示用_更新日時 = m.表示用_更新日時
                    curUser.表示用_初回加算 = m.表示用_初回加算
                    curUser.表示用_運営減算 = m.表示用_運営減算

                    ' Under type 2 with medical visit nursing, used and planned units are forced
                    ' to 0 instead of summed.
                    If m認証.Is医療訪問看護 AndAlso 2 = m集計タイプ_介護と医療 Then
                        '利用者
                        curUser.表示用_利用単位数 = 0
                        curUser.表示用_計画単位数 = 0
                    Else
                        curUser.表示用_利用単位数 += m.表示用_利用単位数
                        curUser.表示用_計画単位数 += m.表示用_計画単位数
                    End If

                    curUser.表示用_給付単位数 += m.表示用_給付単位数
                    curUser.表示用_自費単位数 += m.表示用_自費単位数
                    curUser.表示用_保険負担額 += m.表示用_保険負担額
                    curUser.表示用_公費負担額 += m.表示用_公費負担額
                    curUser.表示用_利用者負担額 += m.表示用_利用者負担額

                    curUser.医療用_保険負担額 += m.医療用_保険負担額
                    curUser.医療用_公費負担額 += m.医療用_公費負担額
                    curUser.医療用_利用者負担額 += m.医療用_利用者負担額
                    ' Non-summed fields such as the check flag, service type and office are
                    ' overwritten, so the last merged row of the user wins.
                    curUser.表示用_実施チェック = m.表示用_実施チェック

                    curUser.表示用_サービス種類 = m.表示用_サービス種類
                    curUser.表示用_事業所番号 = m.表示用_事業所番号
                    curUser.表示用_事業所名 = m.表示用_事業所名
                    curUser.Is医療 = m.Is医療

                    curUser.一覧表示用_担当者ID = m.一覧表示用_担当者ID  'Add Ver1.0.9.30

                    ' Only an item with an empty user key is new, so each user is added once. For
                    ' example, rows of 300 and 200 units become one row of 500.
                    If "" = curUser.内部キー_FK_利用者 Then
                        curUser.内部キー_FK_利用者 = m.内部キー_FK_利用者

                        Me.m一覧表示_データリスト.Add(curUser)
                    End If

                    データセット_キャッシュ利用者(m.利用者キャッシュデータ, curUser)

                Next


            End If

            Select Case 実績一覧画面ID
                Case en.実績一覧画面.利用者_事業者別, en.実績一覧画面.事業者_利用者別
                    ' Only the two office-related views are grouped by service number before
                    ' sorting.
                    Me.m一覧表示_データリスト = groupingListByServiceNo(Me.m一覧表示_データリスト)
            End Select

            Me.m一覧表示_データリスト = s_Sort一覧表示データ(Me.m一覧表示_データリスト)

            '一体型 実績あり = True
            For Each a In Me.m一覧表示_データリスト

                '実績ありの判断には利用者負担額を使用する
                If 0 < a.表示用_保険負担額 + a.表示用_公費負担額 + a.表示用_利用者負担額 Then
                    a.Is実績あり_介護 = True
                Else
                    a.Is実績あり_介護 = False
                End If

                ' Medical amounts are folded into the displayed amounts, so the list shows
                ' combined figures. For example, care 1000 plus medical 500 shows 1500.
                If 0 < a.医療用_保険負担額 + a.医療用_公費負担額 + a.医療用_利用者負担額 Then
                    a.Is実績あり_医療 = True
                    a.表示用_保険負担額 += .Null2Int(a.医療用_保険負担額)
                    a.表示用_公費負担額 += .Null2Int(a.医療用_公費負担額)
                    a.表示用_利用者負担額 += .Null2Int(a.医療用_利用者負担額)
                Else
                    a.Is実績あり_医療 = False
                End If

                ' The combined status is set from the two flags. When neither flag is set, the
                ' status is left unchanged.
                If True = a.Is実績あり_介護 Then
                    If True = a.Is実績あり_医療 Then
                        a.en介護と医療_利用者ステータス = en.介護と医療.両方
                    Else
                        a.en介護と医療_利用者ステータス = en.介護と医療.介護のみ
                    End If
                Else
                    If True = a.Is実績あり_医療 Then
                        a.en介護と医療_利用者ステータス = en.介護と医療.医療のみ
                    Else
                        '継続
                    End If
                End If
            Next


            ' Records the invalid-checkbox state and publishes the built list to the base class
            ' before the helper list is rebuilt.
            Me.mPre状態_有効無効 = Me.m画面_無効Check.Checked
            Me.一覧データリスト = Me.m一覧表示_データリスト

            If mOld_Option基準年月 <> Option基準年月 OrElse mPre集計タイプ選択状態_介護と医療 <> m集計タイプ_介護と医療 OrElse _
                    mPre状態_有効無効 = Me.m画面_無効Check.Checked Then

                ' Rebuilds the per-user helper dictionary read by SetData1行分 and Is条件_一致. The base
                ' month is then remembered for the next comparison.
                Call make一覧_補助情報リスト()

                mOld_Option基準年月 = Option基準年月

                m利用者リスト.Select基準年月(Option基準年月)
            End If

            データセット_現在情報更新()

            ' In service-provider mode the support-office combo is rebuilt after the list is in
            ' place.
            If fc.Isサービス提供モード Then makeCombo支援事業所()
        End With

    End Sub


    ''' <summary>
    ''' 個別を１行表示する場合 # 集計なし：[全て]
    ''' </summary>
    ''' <param name="id">一覧表示するデータクラス</param>
    ''' <remarks></remarks>
    Public Overrides Sub SetData1行分(ByVal id As c一覧表示_データクラス)
        ' Rows without cached user data are left exactly as the build produced them.
        If Nothing IsNot id.利用者キャッシュデータ Then

            Dim mCash一覧_補助情報 As c一覧_補助情報 = Nothing

            With id
#Region "パターン"

                Dim m職員情報1 As cデータ_ログイン
                Dim m職員情報2 As cデータ_ログイン

                If Nothing IsNot Me.m一覧_補助情報リスト Then
                    ' The staff ID comes from the helper entry and falls back to the user's own
                    ' TantosyaId when empty. Otherwise the staff surname is shown, but only when
                    ' the staff record has a code.
                    If Me.m一覧_補助情報リスト.TryGetValue(id.内部キー_FK_利用者, mCash一覧_補助情報) Then
                        .一覧表示用_担当者ID = mCash一覧_補助情報.XXメイン_担当者ID
                        If "" = .一覧表示用_担当者ID Then
                            .一覧表示用_担当者ID = .利用者キャッシュデータ.TantosyaId
                        Else
                            If "" <> .一覧表示用_担当者ID Then
                                m職員情報1 = mCashManager.Get職員情報(.一覧表示用_担当者ID)

                                If "" <> m職員情報1.SyokuinCode Then
                                    .Dis担当者名 = m職員情報1.Sei
                                End If
                            End If
                        End If
                        ' Planned units are always taken from the helper entry, whatever the mode.
                        .表示用_計画単位数 = mCash一覧_補助情報.計画単位数
                    End If
                End If


                ' Home-support mode stops here, keeping the amounts set during the build.
                If fc.Is居宅支援モード Then
                    Exit Sub
                Else
                    If fc.Isサービス提供モード AndAlso 実績一覧画面ID = en.実績一覧画面.事業者_利用者別 Then
                        'サービス提供事業所の場合、「事業者-利用者別」の時は既に赤書き済みであるため、ここでは書き込まない
                    Else
                        ' Amounts are reset before reading the helper entry, so a user without an
                        ' entry shows zeros.
                        .表示用_利用単位数 = 0
                        .表示用_給付単位数 = 0
                        .表示用_自費単位数 = 0
                        .表示用_保険負担額 = 0
                        .表示用_公費負担額 = 0
                        .表示用_利用者負担額 = 0

                        If Me.m一覧_補助情報リスト.TryGetValue(.内部キー_FK_利用者, mCash一覧_補助情報) Then
                            .表示用_利用単位数 = mCash一覧_補助情報.利用単位数
                            .表示用_給付単位数 = mCash一覧_補助情報.給付単位数
                            .表示用_自費単位数 = mCash一覧_補助情報.自費単位数
                            .表示用_保険負担額 = mCash一覧_補助情報.保険分負担額
                            .表示用_公費負担額 = mCash一覧_補助情報.公費分負担額
                            .表示用_利用者負担額 = mCash一覧_補助情報.利用者負担額
                            .一覧表示用_担当者ID = mCash一覧_補助情報.XXメイン_担当者ID

                            If "" = .一覧表示用_担当者ID Then
                                .一覧表示用_担当者ID = .利用者キャッシュデータ.TantosyaId
                            Else
                                If "" <> .一覧表示用_担当者ID Then
                                    m職員情報2 = mCashManager.Get職員情報(.一覧表示用_担当者ID)

                                    If "" <> m職員情報2.SyokuinCode Then
                                        .Dis担当者名 = m職員情報2.Sei
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
#End Region
            End With
        End If


    End Sub

    ''' <summary>
    ''' 一覧の該当情報を探す # 集計なし：[全て]
    ''' </summary>
    ''' <param name="iFK_利用者"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function find一覧_補助情報リスト(ByVal iFK_利用者 As String) As c一覧表示_データクラス
        ' Linear search that returns the first row with the given user key, or Nothing when none
        ' matches. It runs once per medical row and once per filtered row.
        For Each item As c一覧表示_データクラス In Me.m一覧表示_データリスト
            If item.内部キー_FK_利用者 = iFK_利用者 Then
                Return item
            Else
                '継続
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' アイテムの条件一致判断関数(false=条件不一致)
    ''' </summary>
    ''' <param name="id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean
        ' The base-class conditions are checked first, and any failure ends the check at once.
        Dim ret As Boolean = MyBase.Is条件_一致(id)

        If Not ret Then Return False

        ' Rows without cached user data skip the extra checks below and are shown.
        If id.利用者キャッシュデータ IsNot Nothing Then

            If fc.Is居宅支援モード Then
#Region "基本表示パターン"

                ' In home-support mode a user must be in the built list, and must match the chosen
                ' staff filter when one is set.
                Dim mCash一覧_補助情報 As c一覧表示_データクラス = find一覧_補助情報リスト(id.利用者キャッシュデータ.PK_Key)

                If Nothing Is mCash一覧_補助情報 Then
                    Return False
                Else
                    If fc.Is居宅支援モード AndAlso "" <> Me.Option担当者 Then
                        If Me.Option担当者 <> mCash一覧_補助情報.一覧表示用_担当者ID Then
                            Return False
                        End If
                    End If

                End If
#End Region
            ElseIf 実績一覧画面ID = en.実績一覧画面.事業者_利用者別 Then
#Region "選択しているサービス"

                Dim Optionサービス種類_() As String = {}
                ' Option "78" is matched through the mappings of "15" rather than its own. A row
                ' passes if its type equals the option, equals the mapped type of "15", or appears
                ' in the full mapped list of "15".
                If Me.Optionサービス種類 = "78" Then
                    Optionサービス種類_ = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")

                    If Mid(id.表示用_サービス種類, 1, 2) = Me.Optionサービス種類 OrElse Mid(id.表示用_サービス種類, 1, 2) = c請求_基本.Get居宅To予防_サービス種類("15") Then
                    Else
                        If 0 < Optionサービス種類_.Length AndAlso Optionサービス種類_.Contains(Mid(id.表示用_サービス種類, 1, 2)) Then '実績は、すべてのサービス種類を対象としない
                            'サービス提供事業所の場合、通い過ぎたサービスコードを含むサービス種類の情報が表示されるようにする
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' An empty option lets every row through. Otherwise the row's two-character
                    ' type must equal the option, its mapped type, or an entry in the mapped list.
                    Optionサービス種類_ = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(Me.Optionサービス種類)

                    If "" <> Me.Optionサービス種類 AndAlso Mid(id.表示用_サービス種類, 1, 2) <> Me.Optionサービス種類 AndAlso Mid(id.表示用_サービス種類, 1, 2) <> c請求_基本.Get居宅To予防_サービス種類(Me.Optionサービス種類) Then
                        If 0 < Optionサービス種類_.Length AndAlso Optionサービス種類_.Contains(Mid(id.表示用_サービス種類, 1, 2)) Then '実績は、すべてのサービス種類を対象としない
                            'サービス提供事業所の場合、通い過ぎたサービスコードを含むサービス種類の情報が表示されるようにする
                        Else
                            Return False
                        End If
                    End If
                End If
#End Region
            Else
#Region "サービス提供"

                Dim mCash一覧_補助情報 As c一覧_補助情報 = Nothing
                ' In the remaining case a row needs a helper entry for its user, or it is hidden.
                If Not m一覧_補助情報リスト.TryGetValue(id.利用者キャッシュデータ.PK_Key, mCash一覧_補助情報) Then
                    Return False
                Else
                    '継続
                End If

                ' An entry with zero used, benefit and own-expense units is hidden unless it has
                ' medical data or a non-zero user charge.
                If 0 = mCash一覧_補助情報.利用単位数 AndAlso 0 = mCash一覧_補助情報.給付単位数 AndAlso 0 = mCash一覧_補助情報.自費単位数 Then
                    If mCash一覧_補助情報.Is医療データあり Then
                        '[医療の特例対応]
                    Else
                        If 0 = mCash一覧_補助情報.利用者負担額 Then
                            Return False
                        End If
                    End If
                End If
#End Region
            End If

            ' In the views other than the per-user list, when valid-only is off, rows with no care
            ' result are hidden.
            If 実績一覧画面ID <> en.実績一覧画面.利用者別一覧 AndAlso Nothing IsNot 画面_無効Check Then
                If Not Me.Option有効 Then
                    If True <> id.Is実績あり_介護 Then
                        '[実績]で選択されているサービス種類で、実績が「なし」の利用者/事業所（無効分）
                        Return False
                    End If
                End If
            End If
        End If

        Return True
    End Function


    ''' <summary>
    ''' Resets the six totals. It must run before a series of addTotal calls, or earlier sums carry
    ''' over.
    ''' </summary>
    Private Sub clearTotal()
        Me.mTotal利用単位数 = 0
        Me.mTotal給付単位数 = 0
        Me.mTotal自費単位数 = 0
        Me.mTotal保険負担額 = 0
        Me.mTotal公費負担額 = 0
        Me.mTotal利用者負担額 = 0
    End Sub
    ''' <summary>
    ''' Adds one helper entry's six figures to the running totals. For example, entries of 100 and
    ''' 250 units give 350 after a clear.
    ''' </summary>
    Private Sub addTotal(ByVal ld As c実績管理_一覧.c一覧_補助情報)
        With ld
            Me.mTotal利用単位数 += .利用単位数
            Me.mTotal給付単位数 += .給付単位数
            Me.mTotal自費単位数 += .自費単位数
            Me.mTotal保険負担額 += .保険分負担額
            Me.mTotal公費負担額 += .公費分負担額
            Me.mTotal利用者負担額 += .利用者負担額

            Debug.Print("itiran," & .利用単位数)
        End With
    End Sub


End Class
