' Prepares a schedule balloon for one user and one service before a derived screen shows it. The
' overridable execute validates the request, gathers the data the balloon and its day-split screen
' read from protected fields, and returns True on success. A failed check routes through
' サービス種類吹き出し_Closed with an empty c請求_基本 and returns False. State set in execute, such as the
' pre-edit record, the time-change flag, the 中山間 flags and the target-month list, is meant to be
' read after it returns. The remaining overrides are stubs that return Nothing, False or no list.
Imports FCLib
Public MustInherit Class c吹き出し表示_基本 : Inherits c画面_基本
  '日割り画面へ送るデータ
  Protected 月間データ As c月間DB_データ                                         '月間データ_実績1人分
  ''' <summary>
  ''' Set only by matching 更新キー in execute; stays Nothing when no existing 実績 record carries the
  ''' schedule's key.
  ''' </summary>
  Protected 月間データ_編集前 As c月間DB_データ                                  '月間データ_実績1人分(吹き出しへ渡す前。新規データの場合nothing) 2013.12.02
  Protected メインデータ As c請求_月単位情報                                     '月単位データ_実績1人分
  Protected 月間データリスト_実績 As List(Of c月間DB_データ)                   '月間データ_実績1人分(新規データも含む) 2013.12.02
  '月単位データ_実績1人分
  Protected 月単位情報 As c請求_月単位情報

  Protected 事業所情報 As cCashJigyosyo '2017.9.12 放課後デイ用
  Protected 医療_事業所情報 As cCashJigyosyo  '2019.4.19 訪問看護の場合判定用
  Protected is医療_訪問看護スケジュール作成可能 As Boolean
  Protected is介護_スケジュール作成可能 As Boolean


  ''' <summary>
  ''' Upper bound 31 gives 32 elements, indices 0 to 31.
  ''' </summary>
  Protected 日付リスト(31) As Integer
  ''' <summary>
  ''' Rebuilt on every execute call, newest month first, with at most one 請求 entry and one optional
  ''' 計画 entry per month.
  ''' </summary>
  Protected mCmb対象年月リスト As New List(Of c請求_月単位情報)

  Protected 中山間地域事業所リスト, 中山間地域利用者リスト As List(Of String) '最後に選んだ吹き出しのサービス種類毎に月間スケジュールから抽出した「中山間地域利用者」に対する　サービス種類毎の事業所PK_事業所のリスト

  Protected Is中山間事業所, Is中山間利用者 As Boolean '根拠メモの日割り画面でのXX_中山間地域利用者加算の選択操作用

  '2015.11.17
  Protected 月間スケジュール_リスト As List(Of c月間DB_データ)

  Protected 月間スケジュール事業所リスト As List(Of String)
  Protected int種類 As Integer  '数字で格納
  Protected is新規吹き出し As Boolean
  Protected is時間更新あり As Boolean
  Protected 要介護度 As String

  Protected 期間指定_開始日付 As Integer
  Protected 期間指定_終了日付 As Integer
  Protected 日割_開始日, 日割_終了日 As Integer
  Protected 日割_月間リスト(31) As String
  Protected 日割_スケジュールリスト As List(Of c月間DB_データ)

  Protected サービス提供体制強化加算 As String
  Protected m吹き出しキャンセル後の処理 As en.定義_吹き出しキャンセル後の処理

  ''' <summary>
  ''' Holds the schedule while the balloon is open; execute sets it only around each cancel-path
  ''' close call and clears it again afterwards.
  ''' </summary>
  Protected m吹き出し表示用データ As c表示用スケジュール_共通

  ''' <remarks>スケジュールDrag・Dropによることもある
  ''' </remarks>
  Protected mIs提供票形式で右クリックによる吹き出し表示 As Boolean

  Protected 表示用処理 As c吹き出し表示用_メソッド群


  ''' <remarks>サービス提供体制強化加算が「届出の有無」だけでなく「加算の算定有無」を持つように変更したことに伴う処置</remarks>
  Public Overridable Function execute(ByVal 表示用スケジュール As c表示用スケジュール_共通, ByVal m請求計算情報 As c請求_利用者情報,
                                      ByVal m請求計算情報_医療 As c医療_請求_利用者情報,
                                      ByVal サービス種類 As String, ByVal 利用者キー As String, ByVal メイン更新キー As String, ByVal 対象年月SelectedIndex As Integer) As Boolean

    ' The caller's "医療" label is mapped to code "13" before anything else reads 対象_サービス種類, so the
    ' 13/63 checks below apply to it.
    If サービス種類.Equals("医療") Then
      表示用スケジュール.対象_サービス種類 = "13"
    End If

    Dim 基本_temp情報 As String = 表示用スケジュール.対象_サービス種類

    表示用処理 = New c吹き出し表示用_メソッド群(m請求計算情報, m請求計算情報_医療)

    ' The new-creation flag is read once, published to Run, then cleared on the schedule so a
    ' later execute on the same object treats it as existing.
    Me.is新規吹き出し = 表示用スケジュール.Isサービス種類ボタンのクリックによる新規作成    '2012/12/16
    Run.吹き出し表示直前の_スケジュールは新規吹き出し = is新規吹き出し
    表示用スケジュール.Isサービス種類ボタンのクリックによる新規作成 = False
    Dim m基本 As c請求_基本

    If 表示用スケジュール.Is通所系スケジュール Then
      ' Only schedules belonging to the company's own office for the first two characters of the
      ' service type are checked for 通所系 registration.
      If 表示用スケジュール.FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(表示用スケジュール.対象_サービス種類, 1, 2)) Then
        If 表示用処理.is通所系サービス登録可(表示用スケジュール.サービス開始日時, True) Then
        Else
          Run.サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.キャンセル
          ' A rejected new balloon asks the caller to delete the schedule; a rejected existing one
          ' is left untouched.
          If Me.is新規吹き出し Then
            m吹き出しキャンセル後の処理 = en.定義_吹き出しキャンセル後の処理.スケジュールから_ForDeleteが呼ばれる
          Else
            m吹き出しキャンセル後の処理 = en.定義_吹き出しキャンセル後の処理.なにもしない
          End If
          m基本 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False,
                                "", False, "", False, en.送迎減算.不明, "", 表示用スケジュール.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
          ' サービス種類吹き出し_Closed reads this field, so it is set just for the call and reset
          ' afterwards.
          m吹き出し表示用データ = 表示用スケジュール
          サービス種類吹き出し_Closed(m基本) '2014.4.22
          m吹き出し表示用データ = Nothing
          Return False
        End If
      End If
    End If


    Me.is医療_訪問看護スケジュール作成可能 = False
    医療_事業所情報 = Nothing


    '2017.11.17
    If 13 = ToInt(表示用スケジュール.対象_サービス種類, False) OrElse 63 = ToInt(表示用スケジュール.対象_サービス種類, False) Then
      医療_事業所情報 = mRun_Welnolio.f_Get医療訪問看護_事業所情報()
      ' Both the office key and its 特別地域 detail must be non-empty before any insurance check runs;
      ' otherwise creation stays disallowed.
      If "" <> 医療_事業所情報.PK_サービス事業者 Then
        If "" <> 医療_事業所情報.詳細_訪問看護_医療_特別地域 Then
          If m請求計算情報_医療.Is医療保険証が存在_一ヶ月間() Then
            is医療_訪問看護スケジュール作成可能 = True
          Else
            ' Without a month-long insurance card, days are scanned one by one. With a null start
            ' time the range is day 1 to the last day of the billing month (1..30 for a 30-day
            ' month); with a start time only that day is checked.
            Dim i開始日付, i終了日付, i日付 As Integer
            i開始日付 = 1

            i終了日付 = d日付関係.日付D_Int(m請求計算情報.請求年月_月末)

            If mAdo.isNullDate(表示用スケジュール.サービス開始日時) Then
            Else
              i開始日付 = d日付関係.日付D_Int(表示用スケジュール.サービス開始日時)
              i終了日付 = i開始日付
            End If

            For i日付 = i開始日付 To i終了日付
              Dim List保険情報 As List(Of cデータ_利用者_医療保険_被保), 保険_No等 As List(Of cデータ_利用者_医療保険_公費)
              Dim d対象日 As Date = 表示用スケジュール.サービス開始日時
              If mAdo.isNullDate(d対象日) Then
                d対象日 = DateSerial(d日付関係.西暦Y_Int(m請求計算情報.請求年月_月初), d日付関係.西暦M_Int(m請求計算情報.請求年月_月初), i日付)
              End If

              List保険情報 = mCashManager.Get利用者情報(m請求計算情報_医療.FK_利用者).GetHokensyoInf_IryoN(d対象日)  '2018.5.17 利用者別の保険情報. 2017.3.24
              ' When no insurance record exists on the day, a first public-expense entry with a
              ' non-empty 公費負担者番号 is enough to allow creation.
              If (List保険情報 Is Nothing) OrElse (0 = List保険情報.Count) Then
                保険_No等 = mCashManager.Get利用者情報(m請求計算情報_医療.FK_利用者).Get医療公費_n件分リスト(d対象日, d対象日)
                If 0 < 保険_No等.Count Then
                  If "" <> 保険_No等(0).公費負担者番号 Then
                    is医療_訪問看護スケジュール作成可能 = True
                  End If
                End If
              Else
                is医療_訪問看護スケジュール作成可能 = True
              End If
              If is医療_訪問看護スケジュール作成可能 Then Exit For
            Next
          End If
        End If
      End If
    End If
    '----------------------

    is介護_スケジュール作成可能 = True

    ' Loads every monthly record for the user, ordered by target month, growing the array by one
    ' per row; single quotes in the key are doubled before going into the filter string.
    Dim 全月単位(-1) As c請求_月単位情報, Iカウンタ As Integer, 全月単位_sqlstr, 全月単位_order, 全月単位_項目 As String, ado As cAdo
    全月単位_項目 = "実績_対象年月" : 全月単位_sqlstr = "T_実績管理_月単位情報" : Dim m請求区分 As en.プランまたは実績 = en.プランまたは実績.実績
    全月単位_order = String.Format("[FK_利用者] = '{0}' Order By [{1}]",
                                        Replace(利用者キー, "'", "''"),
                                        全月単位_項目)
    ado = AdoObj_Seq

    ado.GetRs_SelectAll(全月単位_sqlstr, 全月単位_order, "")
    Iカウンタ = -1
    Do Until ado.EOF
      Iカウンタ += 1
      ReDim Preserve 全月単位(Iカウンタ)
      全月単位(Iカウンタ) = New c請求_月単位情報(利用者キー, 0) '050913
      全月単位(Iカウンタ).LoadData_Ado(ado, m請求区分)
      ado.MoveNext()
    Loop
    mCmb対象年月リスト.Clear()
    ' Lower bound for the month list; the debug setting moves it earlier.
    Dim 平成24年1月 As Date = New Date(2018, 4, 1)
    If PropIni.IsDebug_平成24年1月から表示 Then
      平成24年1月 = New Date(2011, 1, 1)
    End If


    Dim i対象年_対象月 As Date
    Dim iDebug_各種年月コンボ延長月数 As Integer = 12
    ' DateSerial normalises month overflow, so the current month plus 12 lands on the same month
    ' next year.
    i対象年_対象月 = DateSerial(d日付関係.西暦Y_Int(d日付関係.当日(False)), d日付関係.西暦M_Int(d日付関係.当日(False)) + iDebug_各種年月コンボ延長月数, 1)

    If m認証.Is認証期限切れ_機能制限中 Then
      ' An expired certificate caps the list at the month after the certificate deadline.
      i対象年_対象月 = d日付関係.翌月または前月(PropDB.FC_認証期限日付, 1)
    ElseIf fc_.Is体験版モード AndAlso fc_.Is期間限定の体験版 Then
    End If

    If 0 <> PropIni.IsDebug_各種年月コンボ延長月数 Then
      i対象年_対象月 = d日付関係.翌月または前月(i対象年_対象月, PropIni.IsDebug_各種年月コンボ延長月数)
    End If
    ' Walks backwards one month per pass until the date drops below the lower bound. Each month
    ' gets its 請求 record, or a placeholder with an empty 更新キー, followed by any 計画 record.
    Do Until 平成24年1月 > i対象年_対象月

      Dim 請求月単位 As c請求_月単位情報, 請求年月_任意年月 As Date

      請求年月_任意年月 = i対象年_対象月
      請求月単位 = c請求_月単位情報.Find(全月単位, 請求年月_任意年月, en.プラン_状態.請求)
      If 請求月単位 IsNot Nothing Then
        mCmb対象年月リスト.Add(請求月単位)
      Else
        請求月単位 = New c請求_月単位情報(利用者キー, d日付関係.西暦YM_Int(請求年月_任意年月))
        請求月単位.XX_対象年月 = d日付関係.西暦YM_Int(請求年月_任意年月)
        請求月単位.更新キー = ""
        mCmb対象年月リスト.Add(請求月単位)
      End If

      請求月単位 = c請求_月単位情報.Find(全月単位, 請求年月_任意年月, en.プラン_状態.計画)
      If 請求月単位 IsNot Nothing Then
        mCmb対象年月リスト.Add(請求月単位)
      End If
      i対象年_対象月 = DateSerial(d日付関係.西暦Y_Int(i対象年_対象月), d日付関係.西暦M_Int(i対象年_対象月) - 1, 1)
    Loop

    メインデータ = c請求_月単位情報.Find(mCmb対象年月リスト, メイン更新キー)

    ' Falls back to the combo's selected position when no entry carries the main update key.
    If メインデータ Is Nothing Then
      メインデータ = mCmb対象年月リスト(対象年月SelectedIndex)
    End If

    要介護度 = "" : 期間指定_開始日付 = 0 : 期間指定_終了日付 = 0

    If 99 = 表示用スケジュール.intサービス種類 Then

    Else
    End If


    ' 要介護度 was just reset to empty, so this block runs on every call.
    If 要介護度 = "" Then
      ' A balloon not flagged 介護保険用 on an eligible 医療 schedule disables 介護 schedule creation.
      If is医療_訪問看護スケジュール作成可能 AndAlso 表示用スケジュール._p吹き出し_訪問看護_サービス別 <> c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用 Then
        is介護_スケジュール作成可能 = False
      Else
        Dim b月遅れ請求は保険証不要 As Boolean = False
        If Not b月遅れ請求は保険証不要 Then
          If 99 <> ToInt(表示用スケジュール.対象_サービス種類, False) Then
            If メインデータ IsNot Nothing Then
              Dim m利用者 As cCashRiyosya, m保険証 As cCashHokensyo, i日付 As Date

              m利用者 = mCashManager.Get利用者情報(利用者キー)
              m保険証 = m利用者.GetHokensyoInf(メインデータ.XX_対象年月_Date, False, "")


              ' A card with a 被保険者 number but no 指定事業所 start date is rejected. The message shows
              ' the newest non-null of the three start dates, tried in the order _3, _2, _1.
              If "" <> m保険証.HihoNo AndAlso mAdo.isNullDate(m保険証.SiteiJigyosyoNo43_KaisiBi) Then

                i日付 = m保険証.JigyosyoNo43_KaisiBi_3
                If mAdo.isNullDate(i日付) Then
                  i日付 = m保険証.JigyosyoNo43_KaisiBi_2

                  If mAdo.isNullDate(i日付) Then
                    i日付 = m保険証.JigyosyoNo43_KaisiBi_1
                  End If
                End If

                MsgBox("被保険者証の届出年月日が当月ではありません。" & vbCr & "届出年月日：" & d日付関係.和暦YMD(i日付, False))

                Run.サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.キャンセル
                m吹き出しキャンセル後の処理 = en.定義_吹き出しキャンセル後の処理.スケジュールから_ForDeleteが呼ばれる

                m基本 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False,
                                      "", False, "", False, en.送迎減算.不明, "", 表示用スケジュール.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
                m吹き出し表示用データ = 表示用スケジュール
                サービス種類吹き出し_Closed(m基本) '2014.4.22
                m吹き出し表示用データ = Nothing

                Return False
              End If
            End If
          End If
        End If

        is介護_スケジュール作成可能 = False '2015.8.28
      End If
    End If

    ' In the 複合型 edition, types 11, 61, 13 and 63 are all relabelled as numbered type 77 before
    ' the balloon sees them.
    If fc_.Is複合型サービス版_認証済み Then '2011年度給付費請求
      '日中サービス支援
      If 11 = ToInt(表示用スケジュール.対象_サービス種類, False) OrElse
        61 = ToInt(表示用スケジュール.対象_サービス種類, False) OrElse
        13 = ToInt(表示用スケジュール.対象_サービス種類, False) OrElse
        63 = ToInt(表示用スケジュール.対象_サービス種類, False) Then
        表示用スケジュール.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
      End If
    End If

    Dim is操作中止 As Boolean = False

    m吹き出し表示用データ = 表示用スケジュール

    月間データ_編集前 = Nothing '2013.12.09
    月間データリスト_実績 = m請求計算情報.DB月間実績_リスト
    ' Looks up the pre-edit record by update key in the 実績 list, stopping at the first match.
    For Each m月間データ実績 In 月間データリスト_実績
      If m月間データ実績.更新キー = 表示用スケジュール.更新キー Then
        月間データ_編集前 = m月間データ実績
        Exit For
      End If
    Next

    月間データ = New c月間DB_データ

    With 月間データ
      int種類 = ToInt(サービス種類, False)

      If 月間データ_編集前 IsNot Nothing Then
        ' Copies the pre-edit values so the comparison below sees the old times.
        .Clone(月間データ_編集前)
      End If


      ' Must run before the schedule's times overwrite the record. A null start, meaning no
      ' pre-edit data, leaves the flag False; 通院乗降 compares only the start time.
      is時間更新あり = False
      If mAdo.isNullDate(.サービス開始日時) Then
      Else
        If .Is通院乗降 Then
          If .サービス開始日時 <> 表示用スケジュール.サービス開始日時 Then
            is時間更新あり = True
          End If
        Else
          If .サービス開始日時 <> 表示用スケジュール.サービス開始日時 OrElse .サービス終了日時 <> 表示用スケジュール.サービス終了日時 Then
            is時間更新あり = True
          End If
        End If
      End If

      .サービス開始日時 = 表示用スケジュール.サービス開始日時 : .サービス終了日時 = 表示用スケジュール.サービス終了日時 : .更新キー = 表示用スケジュール.更新キー : .対象_サービス種類 = 表示用スケジュール.対象_サービス種類

      事業所情報 = Nothing
      ' An empty office is filled with the own office for the service; if there is still none, the
      ' balloon is cancelled and the schedule is marked for deletion.
      If Not Is居宅支援モード Then
        If "" = .FK_サービス事業所 Then
          .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2))
          If "" = .FK_サービス事業所 Then
            MsgBox("自社で、「" & c請求_基本.Getサービス種類名称(Mid(.対象_サービス種類, 1, 2), en.Getサービス種類名称_オプション.番号つき, False) & "」のサービス提供を行っていないのでスケジュールできません。")
            Run.サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.キャンセル
            m吹き出しキャンセル後の処理 = en.定義_吹き出しキャンセル後の処理.スケジュールから_ForDeleteが呼ばれる

            m基本 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False,
                                  "", False, "", False, en.送迎減算.不明, "", 表示用スケジュール.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
            m吹き出し表示用データ = 表示用スケジュール
            サービス種類吹き出し_Closed(m基本) '2014.4.22
            m吹き出し表示用データ = Nothing


            Return False
          End If
        End If

        事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所) '2017.7.29
      Else
        事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
      End If

      日割_開始日 = 0 : 日割_終了日 = 0

      日割_スケジュールリスト = m請求計算情報.DB月間実績_リスト
      月単位情報 = m請求計算情報.DB月単位情報_実績

      中山間地域事業所リスト = 表示用処理.make中山間地域事業所リスト(サービス種類)
      中山間地域利用者リスト = 表示用処理.make中山間地域利用者リスト(サービス種類)

      ' Debug override: the user list is reduced to this record's office, and only when its
      ' 中山間地域利用者加算 value parses to 2.
      If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
        中山間地域利用者リスト.Clear()

        If 2 = ToInt(.対象_XX_中山間地域利用者加算, False) Then
          中山間地域利用者リスト.Add(.FK_サービス事業所)
        End If
      End If

      月間スケジュール事業所リスト = 表示用処理.make月間スケジュール事業所リスト(サービス種類)

      Dim str介護職員処遇改善加算 As String = "", str中山間地域事業所加算 As String = "", str中山間地域事業所加算_temp As String = ""

      サービス提供体制強化加算 = ""

      Is中山間事業所 = False : Is中山間利用者 = False
      ' Each 処遇改善 add-on is filled from the office structure only when the record has none and the
      ' office is the company's own.
      If "" = .対象_XX_介護職員処遇改善加算 Then
        If "" <> .FK_サービス事業所 Then
          If .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(.対象_サービス種類) Then
            .対象_XX_介護職員処遇改善加算 = 事業所情報.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(Mid(.対象_サービス種類, 1, 2), d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
          End If
        End If
      End If

      If "" = .対象_XX_介護職員等特定処遇改善加算 Then '2014.6.30
        If "" <> .FK_サービス事業所 Then
          If .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(.対象_サービス種類) Then
            .対象_XX_介護職員等特定処遇改善加算 = 事業所情報.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(Mid(.対象_サービス種類, 1, 2), d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
          End If
        End If
      End If


      If 11 = int種類 OrElse 61 = int種類 OrElse
              "A1" = Mid(.対象_サービス種類, 1, 2) OrElse
              "A2" = Mid(.対象_サービス種類, 1, 2) OrElse
              13 = int種類 OrElse
              63 = int種類 Then
        ' Starts from the record's own flag and is recomputed only when the add-on value is empty
        ' and the office is the company's own.
        Is中山間事業所 = .Is中山間地域事業所 '2014.6.5
        If "" = .対象_XX_中山間地域事業所加算 Then
          If "" <> .FK_サービス事業所 Then
            If .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
              If "A1" = Mid(.対象_サービス種類, 1, 2) OrElse "A2" = Mid(.対象_サービス種類, 1, 2) Then
              Else
                str中山間地域事業所加算_temp = mCashManager.GetJissekiJisyo_Inf_中山間事業所(int種類, False, m請求計算情報.請求年月_月初)
              End If

              ' A stored value of 2 means the add-on applies. A value parsing to 0, as when the
              ' A1/A2 path leaves the temp empty, defers to the office structure, where 2 again
              ' means it applies.
              Is中山間事業所 = (2 = ToInt(str中山間地域事業所加算_temp, False))
              '前月までは中山間事業所加算の選択は行えなかった->算定有無の選択なし。事業所体制上算定ありならば自動的に加算扱い。参照：根拠メモ表示 2015.7.16
              If 0 = ToInt(str中山間地域事業所加算_temp, False) Then
                Is中山間事業所 = (2 = ToInt(事業所情報.f_Get事象優先_事業所体制_中山間小規模事業所加算(Mid(.対象_サービス種類, 1, 2), d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False))
              End If
            End If
          End If
        End If
      End If

      '2015.12.5
      If 11 = int種類 OrElse 61 = int種類 OrElse
              "A1" = Mid(.対象_サービス種類, 1, 2) OrElse
              "A2" = Mid(.対象_サービス種類, 1, 2) OrElse 13 = int種類 OrElse 63 = int種類 Then
        ' Starts from the record's flag; if that flag is off and the user list is empty, an
        ' own-office schedule is marked 中山間 when the user lives in a 中山間 area outside the office's
        ' service area.
        Is中山間利用者 = .Is中山間地域利用者

        If "" <> .FK_サービス事業所 AndAlso
            .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
          If Not Is中山間利用者 AndAlso 0 = 中山間地域利用者リスト.Count Then
            If m請求計算情報.Is中山間地域に居住 AndAlso Not 事業所情報.Isサービス提供地域内(m請求計算情報.住所) Then ' 中山間地域リストがない->記録で、リストがあるけれど実利用者とは異なるケースもありえる2015.8.14
              Is中山間利用者 = True
            End If
          End If
        End If
      End If


      ' For types 13 and 63 the record's value is kept. An empty value from the own office is
      ' replaced by the office structure value for the billing month.
      If 13 = int種類 OrElse 63 = int種類 Then
        サービス提供体制強化加算 = .対象_XX_サービス提供体制強化加算
        If "" = .対象_XX_サービス提供体制強化加算 Then
          If "" <> .FK_サービス事業所 Then
            If .FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
              If 0 = ToInt(サービス提供体制強化加算, False) Then
                サービス提供体制強化加算 = 事業所情報.f_Get事象優先_事業所体制_サービス提供体制加算(Mid(.対象_サービス種類, 1, 2), d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
              End If
            End If
          End If
        End If
      End If
    End With
    月間スケジュール_リスト = m請求計算情報.DB月間実績_リスト
    ' Reached only when every check passed; all cancel paths return False earlier.
    execute = True
  End Function
  ''' <summary>
  ''' Stub override with no start-up work.
  ''' </summary>
  Public Overrides Sub クライアントForm_Myプログラム開始()
  End Sub

  ''' <summary>
  ''' Provides no client form; returns Nothing.
  ''' </summary>
  Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
    Return Nothing
  End Function

  ''' <summary>
  ''' Provides no basic data; returns Nothing.
  ''' </summary>
  Public Overrides Function Getデータ_基本() As cデータ_基本
    Return Nothing
  End Function

  Public Overrides Sub クライアントForm_Nothing()
  End Sub

  ''' <summary>
  ''' Always reports no list display.
  ''' </summary>
  Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
    Return FCLib.en.XXリスト表示.リスト表示なし
  End Function

  ''' <summary>
  ''' Always reports the data as not OK, whatever isNew is.
  ''' </summary>
  Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
    Return False
  End Function
End Class
