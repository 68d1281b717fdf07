' Loads one user's data for the billing month into this instance and builds per-day record lists
' that later set flags on monthly schedules. InitLoad is the entry point: it needs an instance
' with no user yet, fills the user cache, then runs loadDB for the chosen option. loadDB reads the
' weekly plan document, the plan and actual monthly info, the weekly and monthly schedules and the
' unit-count rows, with the sections picked by the option. After that, the start/end records are
' built before the bath and function-training records, because those two keep a day only when its
' start/end list is not empty. The three _p予定または実績 properties pick the actual or the plan data
' according to the current tab.
Imports FCLib

Partial Public Class c請求_利用者情報






    '--------------------------------------------------------------
    'ー分けなきゃならないのだー--------------------------
    '予定と実績とを
    '　　　予定にはケアプラン計画計の系統がある
    '　　　実績には無い
    '　　　　予定は2行目にあるもの。
    '　　　なお
    '　　　省くことはできない。
    '--------------------------------------------------------------
    'DB週間プラン計画書用
    '--------------------------------------------------------------

    '記録データ。空のインスタンスのリストとする。
    '--------------------------------------------------------------

    '試算前データ
    '試算後、戻すために保持する

    ReadOnly Property 短期系日数_当月単独連続利用日数() As Integer
        Get
            ' The first element is left out of the maximum. The list stays empty for a month with no
            ' valid card (Calc当月分短期利用日数 leaves before counting), which has no run: 0.
            Return CInt(m短期系日数_当月連続利用日数List.Skip(1).DefaultIfEmpty().Max)
        End Get
    End Property

    ''' <summary>
    ''' Returns the actual list while the major tab is 実績管理 or 請求, and the plan list on any other
    ''' tab; the two properties below use the same rule.
    ''' </summary>
    Public ReadOnly Property _p予定または実績_月間DBデータ_リスト() As List(Of c月間DB_データ)
        Get
            If Run.MajorNo = en.タブボタン_番号.実績管理 OrElse Run.MajorNo = en.タブボタン_番号.請求 Then
                Return DB月間実績_リスト
            Else
                Return Me.DB月間プラン_リスト
            End If
        End Get
    End Property
    Public ReadOnly Property _p予定または実績_DB単位数管理リスト() As List(Of c単位数管理DB_データ)
        Get
            If Run.MajorNo = en.タブボタン_番号.実績管理 OrElse Run.MajorNo = en.タブボタン_番号.請求 Then
                Return DB単位数管理実績_リスト
            Else
                Return Me.DB単位数管理プラン_リスト
            End If
        End Get
    End Property
    Public ReadOnly Property _p予定または実績_月単位情報DBデータ() As c請求_月単位情報
        Get
            If Run.MajorNo = en.タブボタン_番号.実績管理 OrElse Run.MajorNo = en.タブボタン_番号.請求 Then
                Return Me.DB月単位情報_実績
            Else
                Return Me.DB月単位情報_プラン
            End If
        End Get
    End Property
    Public Sub InitLoad(iKey_利用者 As String, i対象年月日 As Date, i初期化オプション As en.請求_初期DB読込み_オプション, Optional is保険証なしメッセージ表示 As Boolean = True)
        Dim adoObj As cAdo
        ' FK_利用者 must still be empty, so each instance is loaded for one user only once.
        fc._Assert(Me.FK_利用者 = "", "請求_初期化処理：データが未初期化")

        Set利用者情報_Cash(iKey_利用者, i対象年月日, is保険証なしメッセージ表示)
        fc._Assert(Me.FK_利用者 <> "", "請求_初期化処理：利用者データ読込み不可 - " & iKey_利用者)

        ' An option of 0 skips every DB read, but the day record lists below are still built.
        If i初期化オプション <> 0 Then
            loadDB(i初期化オプション, Me.保険証情報.Is自社の利用者)
        End If

        ' While cAdo.Isロック中 is set, the update connection is used instead of the sequential one;
        ' loadDB chooses its connection the same way.
        adoObj = fc.AdoObj_Seq
        If cAdo.Isロック中 Then
            adoObj = fc.AdoObj_Upd
        End If
        ' Must run first: the bath and training builders test DBサービス開始終了_記録ListOfリスト per day, and
        ' this call resets and fills it.
        Me.s_Makeサービス開始終了記録(adoObj)
        Me.s_Make入浴介助記録(adoObj)
        Me.s_Make機能訓練記録(adoObj)
    End Sub
    Private Sub loadDB(i初期化オプション As en.請求_初期DB読込み_オプション,
                       is自社の利用者 As Boolean)
        Dim ca As cCashRiyosya
        ca = mCashManager.Get利用者情報(Me.FK_利用者)

        Dim adoObj As cAdo

        Dim ym As Integer
        ' Normal loads exclude rows in the 試算 state, while サービス計画書 and 月単位_試算前 read only 試算 rows;
        ' the same filter is passed to every plan and actual query below.
        Dim kpv_ As String = " <> '試算'"
        If i初期化オプション = en.請求_初期DB読込み_オプション.サービス計画書 OrElse
           i初期化オプション = en.請求_初期DB読込み_オプション.月単位_試算前 Then
            kpv_ = " = '試算'"
        End If

        ym = fc.d日付関係.西暦YM_Int(Me.請求年月_月初)
        adoObj = fc.AdoObj_Seq
        If cAdo.Isロック中 Then
            adoObj = fc.AdoObj_Upd
        End If
        '日付までここで読み込むのはダメ。前月のを見てしまう。

        If i初期化オプション = en.請求_初期DB読込み_オプション.週間等 OrElse
            i初期化オプション = en.請求_初期DB読込み_オプション.すべて OrElse
            i初期化オプション = en.請求_初期DB読込み_オプション.サービス計画書 Then
            GoTo LOADS
        End If
        '   別でロードできた方がいい
        If i初期化オプション = en.請求_初期DB読込み_オプション.月単位_試算後 Then
            GoTo LOADS
        End If
        ' Only 週間等, すべて, サービス計画書 and 月単位_試算後 read the weekly plan document; every other option
        ' jumps past it.
        GoTo LOADWEEKEND

LOADS:
        ' Holds 48 activity slots, 0 to 47, and is cleared on each load.
        ReDim Me.DB週間計画書_活動状況リスト(47)
        Dim sW As String
        Dim sW_基本 As String
        Dim key名 As String

        Dim adoObj一_基本 As String = mAdo.TBL_KEIKAKUSYO_1
        key名 = "FK_計画_基準"
        Dim adoObj一_週単位_基本 As String = mAdo.TBL_KEIKAKUSYO_3
        Dim adoObj一_週以降_スケ As String = mAdo.TBL_KEIKAKUSYO_WEEK

        ' Preventive-care users read from the preventive tables, and the maximum is taken over
        ' PK_計画_基準 instead of FK_計画_基準.
        If Me.保険証情報.Is予防 Then
            adoObj一_基本 = "T_サービス計画_予防_基本情報1"
            key名 = "PK_計画_基準"
            adoObj一_週単位_基本 = "T_サービス計画_予防_週間計画表01_基本"
            adoObj一_週以降_スケ = "T_サービス計画_予防_週間計画表02_スケジュール"

        End If
        ' The highest key for the user picks the latest plan document, and only that document is
        ' read next.
        sW_基本 = "Select MAX([{3}]) As [MAX_NO] From [{0}] {1} [FK_利用者] = '{2}'"
        sW = String.Format(sW_基本, adoObj一_基本, mAdo.AdoMakeSqlWhere(), Replace(Me.FK_利用者, "'", "''"), key名)
        adoObj.GetRs(sW)
        Dim MaxNo As Integer
        If adoObj.EOF = False Then
            MaxNo = adoObj.GetInt("MAX_NO")
        Else
            GoTo LOADWEEKEND
        End If

        '直近の
        sW_基本 = "Select * From [{0}] K3 Left Outer Join [{1}] W On W.[レコード削除情報] Is Null And W.[FK_計画_基準] = K3.[FK_計画_基準] {2} K3.[FK_計画_基準] = '{3}'"

        ' The left join keeps a document row even when it has no schedule rows, and it drops
        ' schedule rows marked as deleted.
        sW = String.Format(sW_基本, adoObj一_週単位_基本, adoObj一_週以降_スケ, mAdo.AdoMakeSqlWhere("K3"), MaxNo)

        adoObj.GetRs(sW)
        If adoObj.EOF Then
            GoTo LOADWEEKEND
        End If

        Dim bFlag活動状況読込み済 As Boolean = False
        Dim W計画書 As c週間DB_計画書
        ' Each joined row becomes one entry in DB週間計画書_リスト.
        Do While adoObj.EOF = False
            W計画書 = New c週間DB_計画書
            W計画書.LoadData_Ado(adoObj)
            Me.DB週間計画書_リスト.Add(W計画書)

            ' The activity text is split only from the first row, since every joined row of the
            ' same document carries it.
            If bFlag活動状況読込み済 = False Then
                Dim SS() As String
                SS = Split(adoObj.GetDecodeString("主な日常生活上の活動"), vbCr)
                ' Resized to 48 entries so that indexes 0 to 47 below never run past the array.
                SS = fc.s文字関係.RedimPreserve(SS, 47)
                Dim ii As Integer
                For ii = 0 To 47
                    ' The lines are rotated by 8: SS(0) goes to slot 8, SS(39) to slot 47, and
                    ' SS(40) through SS(47) wrap around to slots 0 through 7.
                    If ii < 40 Then
                        Me.DB週間計画書_活動状況リスト(ii + 8) = SS(ii)
                    Else
                        Me.DB週間計画書_活動状況リスト(ii - 40) = SS(ii)
                    End If
                Next

                bFlag活動状況読込み済 = True
            End If
            adoObj.MoveNext()
        Loop

LOADWEEKEND:

        ' Runs on every path, before the schedule loops below that check Me.認証サービス種類.
        m認証.Get新認証番号(Me.認証サービス種類)


LOADM:
        Dim pk As String = ""

        If i初期化オプション = en.請求_初期DB読込み_オプション.すべて OrElse
           i初期化オプション = en.請求_初期DB読込み_オプション.サービス計画書 Then
            GoTo LOADM_PRE
        End If
        If i初期化オプション = en.請求_初期DB読込み_オプション.月単位 OrElse
           i初期化オプション = en.請求_初期DB読込み_オプション.月単位_試算前 Then
            GoTo LOADM_PRE
        End If
        ' The plan section runs only for すべて, サービス計画書, 月単位 and 月単位_試算前.
        GoTo LOADMEND

LOADM_PRE:

        sW = String.Format("[FK_利用者] = '{0}' And [ケアプラン_対象年月] = '{1}' And [ケアプラン_状態] {2}", Replace(Me.FK_利用者, "'", "''"), ym, kpv_)

        adoObj.GetRs_SelectAll("T_予定管理_月単位情報", sW, "")
        If adoObj.EOF = False Then
            Me.DB月単位情報_プラン.LoadData_Ado(adoObj, en.プランまたは実績.プラン)
            pk = Me.DB月単位情報_プラン.PK_XXメイン
            ' The care manager is taken from the plan only when a staff code is present and the
            ' specialist number converts to a positive integer.
            If "" <> Me.DB月単位情報_プラン.ケアプラン_担当者コード AndAlso
           0 < fc.ToInt(Me.DB月単位情報_プラン.ケアプラン_専門員番号) Then
                Me.ケアマネージャ_専門員番号 = Me.DB月単位情報_プラン.ケアプラン_専門員番号
                Me.ケアマネージャ_氏名 = Me.DB月単位情報_プラン.ケアプラン_担当者名
            End If
        End If

        ' With no plan month row, the plan weekly schedules, monthly schedules and unit-count rows
        ' are all skipped.
        If pk <> "" Then
            GoTo LOADM_2
        End If
        GoTo LOADMEND

LOADM_2:
        '専門員が入っていればここに入っているはずである。

        sW = c週間DB_データ.MakeSQL_週間スケジュール(Me.FK_利用者, ym, kpv_)
        adoObj.GetRs(sW)
        Do While adoObj.EOF = False
            Dim wt As New c週間DB_データ
            wt.LoadData_Ado(adoObj)
            wt._対象年月 = ym
            ' Rows missing the service type, office, user or plan main key are dropped before any
            ' recalculation.
            If "" = wt.対象_サービス種類 OrElse "" = wt.FK_サービス事業所 OrElse "" = wt.FK_利用者 OrElse "" = wt.FK_プラン_メイン Then GoTo NEXTW

            '再計算がいつ行われるか？請求データーの初期化時。ー＞その際に、今日できることはする。

            wt.Setサービスコード再計算(Me.DB月単位情報_プラン, ca,,)
            '     提供モードでは他社は使わない
            If PropIni.IsDebug提供モード_他社スケジュール表示 OrElse
                fc.Is居宅支援モード Then
            ElseIf mCashManager.Get自社情報.Is自社_サービス提供事業所(wt.対象_サービス種類, wt.FK_サービス事業所) = False OrElse
                Me.認証サービス種類(wt.対象_サービス種類) = False Then
                GoTo NEXTW
            End If
            ' Reached only when the debug other-company display or 居宅支援 mode is on, or when the
            ' row's office is this company's office for its type and that type is authorized.
            Me.DB週間プラン_リスト.Add(wt)
NEXTW:
            adoObj.MoveNext()
        Loop
        ' Run once after the loop, so that all kept rows of the month are unified together.
        c週間DB_データ.Set中山間XX加算_月内統一(Me.DB週間プラン_リスト)

        sW = c月間DB_データ.MakeSQL_月間スケジュール("T_予定管理_居宅月間", Me.FK_利用者, ym, kpv_)
        Dim s時間文字列 As String
        Dim s加算スケジュール初期追加用時分秒 As String
        Dim i加算スケジュール初期追加用時分秒 As Integer
        s時間文字列 = fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日())
        s加算スケジュール初期追加用時分秒 = Mid(s時間文字列, 9, 2) & Mid(s時間文字列, 12, 2) & Mid(s時間文字列, 15, 2) & Mid(s時間文字列, 18, 2)
        i加算スケジュール初期追加用時分秒 = fc.ToInt(s加算スケジュール初期追加用時分秒)

        adoObj.GetRs(sW)

        Do While adoObj.EOF = False
            i加算スケジュール初期追加用時分秒 += 1
            Dim m As New c月間DB_データ
            m.LoadData_Ado(adoObj, en.プランまたは実績.プラン)
            ' Same rule as the weekly rows: incomplete rows are dropped, then the codes are
            ' recalculated against the plan month info.
            If "" = m.対象_サービス種類 OrElse "" = m.FK_サービス事業所 OrElse "" = m.FK_利用者 OrElse "" = m.FK_XXメイン Then GoTo NEXTM
            m.Setサービスコード再計算(Me.DB月単位情報_プラン, ca)
            If PropIni.IsDebug提供モード_他社スケジュール表示 OrElse
   fc.Is居宅支援モード Then
            ElseIf mCashManager.Get自社情報.Is自社_サービス提供事業所(m.対象_サービス種類, m.FK_サービス事業所) = False OrElse
                Me.認証サービス種類(m.対象_サービス種類) = False Then
                GoTo NEXTM
            End If
            ' Added only if it passes the same own-office and authorization filter as the weekly
            ' plan rows.
            Me.DB月間プラン_リスト.Add(m)
NEXTM:
            adoObj.MoveNext()
        Loop
        c月間DB_データ.Set中山間XX加算_月内統一(Me.DB月間プラン_リスト)

        ' Daily proration is built after the month-wide unification, from the final plan list.
        Call Make初期_日割情報(Me.DB月間プラン_リスト, Me.DB月単位情報_プラン)
        Me.DB月単位情報_プラン.s_Set旧バージョンの医療訪問看護減算の日割情報()

        sW = c単位数管理DB_データ.MakeSQL_単位数管理データ("T_予定管理_単位数管理", Me.FK_利用者, ym, kpv_)

        adoObj.GetRs(sW)
        Do While adoObj.EOF = False
            ' The placeholder constructor values are then replaced by LoadData_Ado, which also
            ' receives the plan month info and whether the user belongs to this company.
            Dim wt As New c単位数管理DB_データ("", "", Nothing, "", "", "", Nothing, "")
            wt.LoadData_Ado(adoObj, Me.DB月単位情報_プラン, is自社の利用者)

            If PropIni.IsDebug提供モード_他社スケジュール表示 OrElse
               fc.Is居宅支援モード Then
            ElseIf mCashManager.Get自社情報.Is自社_サービス提供事業所(wt.サービス種類コード, wt.FK_サービス提供事業所番号) = False OrElse
                Me.認証サービス種類(wt.サービス種類コード) = False Then
                GoTo NEXTU
            End If
            ' Same own-office and authorization filter as the plan schedules.
            Me.DB単位数管理プラン_リスト.Add(wt)
NEXTU:
            adoObj.MoveNext()
        Loop

LOADMEND:

        Dim pk実績 As String = ""
        If i初期化オプション = en.請求_初期DB読込み_オプション.すべて _
        OrElse i初期化オプション = en.請求_初期DB読込み_オプション.基本情報 Then
            GoTo LOADW_PRE
        End If
        ' Actual data is read only for すべて and 基本情報.
        GoTo LOADENDW

LOADW_PRE:

        sW = String.Format("[FK_利用者] = '{0}' And [実績_対象年月] = '{1}' And [実績_状態] {2}", Replace(Me.FK_利用者, "'", "''"), ym, kpv_)

        adoObj.GetRs_SelectAll("T_実績管理_月単位情報", sW, "")
        If adoObj.EOF = False Then
            Me.DB月単位情報_実績.LoadData_Ado(adoObj, en.プランまたは実績.実績)
            pk実績 = Me.DB月単位情報_実績.PK_XXメイン
            ' The actual care manager replaces the plan one only when the option is 基本情報 or the
            ' 実績管理 tab is active; for example, すべて on the 請求 tab keeps the value set from the
            ' plan.
            If i初期化オプション <> en.請求_初期DB読込み_オプション.基本情報 AndAlso
                Run.MajorNo <> en.タブボタン_番号.実績管理 Then
            ElseIf "" <> Me.DB月単位情報_実績.ケアプラン_担当者コード _
            AndAlso 0 < fc.ToInt(Me.DB月単位情報_実績.ケアプラン_専門員番号) Then
                Me.ケアマネージャ_専門員番号 = Me.DB月単位情報_実績.ケアプラン_専門員番号
                Me.ケアマネージャ_氏名 = Me.DB月単位情報_実績.ケアプラン_担当者名
            End If
        End If

        ' With no actual month row, the actual schedules and unit counts are not read.
        If pk実績 <> "" Then
            GoTo LOADW_KEIKAKU_EMD
        End If
        GoTo LOADENDW

LOADW_KEIKAKU_EMD:

        sW = c月間DB_データ.MakeSQL_月間スケジュール("T_実績管理_居宅_月間", Me.FK_利用者, ym, kpv_)

        adoObj.GetRs(sW)

        Do While adoObj.EOF = False
            Dim m As New c月間DB_データ
            m.LoadData_Ado(adoObj, en.プランまたは実績.実績)
            If "" = m.対象_サービス種類 OrElse "" = m.FK_サービス事業所 OrElse "" = m.FK_利用者 OrElse "" = m.FK_XXメイン Then GoTo NEXTR
            m.Setサービスコード再計算(Me.DB月単位情報_実績, ca)
            ' Unlike the plan rows, actual rows get no own-office or authorization filter; only
            ' incomplete rows are dropped.
            Me.DB月間実績_リスト.Add(m)
NEXTR:
            adoObj.MoveNext()
        Loop
        c月間DB_データ.Set中山間XX加算_月内統一(Me.DB月間実績_リスト)

        Call Make初期_日割情報(Me.DB月間実績_リスト, Me.DB月単位情報_実績)
        Me.DB月単位情報_実績.s_Set旧バージョンの医療訪問看護減算の日割情報()

        sW = c単位数管理DB_データ.MakeSQL_単位数管理データ("T_実績管理_単位数管理", Me.FK_利用者, ym, kpv_)
        adoObj.GetRs(sW)
        Do While adoObj.EOF = False
            Dim wt As New c単位数管理DB_データ("", "", Nothing, "", "", "", Nothing, "")
            wt.LoadData_Ado(adoObj, Me.DB月単位情報_実績, is自社の利用者)

            ' Every actual unit-count row is kept, with no filter.
            Me.DB単位数管理実績_リスト.Add(wt)
            adoObj.MoveNext()
        Loop

LOADENDW:

        '衝突まで　一応対処はしてある。
        '衝突は「退院時共同指導加算」のデフォルト値である。

        Call s_移行V5_0_180_退院時共同指導加算情報()

        住所地特例情報 = CType(Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(Me.FK_利用者, Me.請求年月_月初),
                           Listデータ_利用者_住所地特例)
        ' After a trial calculation, the plan lists saved at initialization are put back. The plan
        ' section does not run for this option, so these are the only plan lists. The saved lists
        ' are then replaced with empty ones so they cannot be restored twice.
        If i初期化オプション = en.請求_初期DB読込み_オプション.月単位_試算後 Then

            '現在は試算がいったん終わった直後ならば常にます。
            Me.DB週間プラン_リスト = 初期化直後_週間プラン_リスト
            Me.DB月間プラン_リスト = 初期化直後_月間プラン_リスト
            初期化直後_週間プラン_リスト = New List(Of c週間DB_データ)
            初期化直後_月間プラン_リスト = New List(Of c月間DB_データ)

        End If

        ' Uses the database server's clock instead of the local one, so the stored load time can
        ' be compared with server-side times.
        adoObj.GetRs("Select GetDate() as SysDateTime")
        Me.DB読み込み更新チェック用時間 = adoObj.GetDate("SysDateTime")

    End Sub

    '--------------------------------------------------------------
    'oooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooも書ければ書くoooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooo

    '--------------------------------------------------------------

    Public Sub s_Make入浴介助記録(adoObj As cAdo)
        Dim i日付 As Integer
        Dim i As Integer

        ' Thirty-two lists indexed by day of month; slot 0 also exists, so any index from 0 to 31
        ' is valid.
        For i = 0 To 31
            Me.DB入浴介助_記録ListOfリスト(i) = New List(Of cデータ_入浴記録)
        Next

        Dim 記録 As cデータ_入浴記録
        For Each wAdo As cAdo In New SelectAll("T_日常業務_入浴記録", String.Format("[FK_利用者] = '{0}' And {1}", Replace(Me.FK_利用者, "'", "''"), mV4_Ado.SQL_検索_日時を年月YYYYMMで絞込み("対象年月日", fc.d日付関係.西暦YM_Int(Me.請求年月_月初))), "", adoObj)
            記録 = New cデータ_入浴記録
            記録.LoadData_Ado(wAdo)
            i日付 = fc.d日付関係.日付D_Int(記録.対象年月日)
            ' A bath record is kept only if its day still has start/end records, which after the
            ' start/end cleanup means the day has a 〆 record.
            If 0 < Me.DBサービス開始終了_記録ListOfリスト(i日付).Count Then
                '登録はあり。
                Me.DB入浴介助_記録ListOfリスト(fc.d日付関係.日付D_Int(記録.対象年月日)).Add(記録)
                ' The day list is re-sorted after each add, so it stays in ascending Getソート用日付
                ' order.
                Me.DB入浴介助_記録ListOfリスト(fc.d日付関係.日付D_Int(記録.対象年月日)) = Me.DB入浴介助_記録ListOfリスト(fc.d日付関係.日付D_Int(記録.対象年月日)).OrderBy(Function(a) a.Getソート用日付).ToList
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns the last record in that day's sorted list that is accepted by kk.cft, with kk given
    ''' is通所系のみ; returns Nothing when none is accepted.
    ''' </summary>
    Public Function f_Find入浴介助記録(i対象年月日 As Date, Optional is通所系のみ As Boolean = True) As cデータ_入浴記録
        Dim kk As New ko
        kk.cfs = is通所系のみ
        Return Me.DB入浴介助_記録ListOfリスト(fc.d日付関係.日付D_Int(i対象年月日)).LastOrDefault(AddressOf kk.cft)
    End Function

    Public Function f_Set月間スケジュール_リストBy入浴介助記録データ(i月間スケジュールリスト As List(Of c月間DB_データ), Optional isメッセージを表示する As Boolean = True) As Boolean

        ' Becomes True once any schedule gets past every skip, even when the office setting leaves
        ' the bath flag unchanged.
        f_Set月間スケジュール_リストBy入浴介助記録データ = False

        Dim wk入浴記録 As cデータ_入浴記録
        Dim w As c月間DB_データ
        For Each w In i月間スケジュールリスト
            If w.Is通所系スケジュール = False Then
                '通所系でない場合
                GoTo SKIP
            ElseIf mCashManager.認証適用後のサービス種類別自社FK_事業所List(w.対象_サービス種類) <> w.FK_サービス事業所 Then
                GoTo SKIP
            End If

            wk入浴記録 = Me.f_Find入浴介助記録(w.サービス開始日時, True)
            If wk入浴記録 Is Nothing Then
                GoTo SKIP
            End If

            ' Day service, day rehabilitation, both dementia day-service types and 療養通所 continue;
            ' any other type is skipped.
            If w.Intサービス種類 = en.介護保険サービス種類.通所介護 OrElse
               w.Intサービス種類 = en.介護保険サービス種類.通所リハ OrElse
               w.Intサービス種類 = en.介護保険サービス種類.認知症対応型通所介護 OrElse
               w.Intサービス種類 = en.介護保険サービス種類.認知症対応型通所介護_介護予防 Then
                '条件が整っているならば
            ElseIf w.Intサービス種類 = en.介護保険サービス種類.療養通所 Then
            Else
                GoTo SKIP
            End If

            Dim 事業所 As cCashJigyosyo
            事業所 = mCashManager.Get_サービス事業所情報_PK_Key(w.FK_サービス事業所)
            Dim i体制 As Integer
            i体制 = fc.ToInt(事業所.f_Get事象優先_事業所体制_通所系_入浴介助体制(w.Intサービス種類), False)
            ' The flag is written only when the office's bath-assistance setting is 2: 入浴実施 "実施"
            ' gives "2.あり", and any other value gives "1.なし".
            If i体制 = 2 Then
                w.対象_通所_入浴 = IIf(wk入浴記録.入浴実施 = "実施", "2.あり", "1.なし")
            End If

            f_Set月間スケジュール_リストBy入浴介助記録データ = True

SKIP:
        Next

    End Function

    ''' <summary>
    ''' Training records are loaded day by day, and only for days whose start/end list is not empty.
    ''' </summary>
    Public Sub s_Make機能訓練記録(adoObj As cAdo)
        Dim i As Integer
        For i = 0 To 31
            Me.DB機能訓練_記録ListOfリスト(i) = New List(Of cデータ_機能訓練記録01_基本)
            ' The date passed is built from the month start and index i, so slot i holds day i's
            ' records.
            If 0 < Me.DBサービス開始終了_記録ListOfリスト(i).Count Then
                Me.DB機能訓練_記録ListOfリスト(i) =
                     cデータ_機能訓練記録01_基本.f_Make利用者_機能訓練記録_基本と詳細リスト(
                     Me.FK_利用者, fc.d日付関係.西暦YMD_Date日指定(Me.請求年月_月初, i))
            End If
        Next

    End Sub
    Public Function f_Find機能訓練記録(i対象年月日 As Date) As cデータ_機能訓練記録01_基本
        ' Returns the first record of the day, or Nothing when the day has none.
        If 0 < Me.DB機能訓練_記録ListOfリスト(fc.d日付関係.日付D_Int(i対象年月日)).Count Then
            Return Me.DB機能訓練_記録ListOfリスト(fc.d日付関係.日付D_Int(i対象年月日))(0)
        Else
            Return Nothing
        End If
    End Function

    Public Function f_Set月間スケジュール_リストBy機能訓練記録データ(i月間スケジュールリスト As List(Of c月間DB_データ), Optional isメッセージを表示する As Boolean = True) As Boolean

        f_Set月間スケジュール_リストBy機能訓練記録データ = False

        Dim wk機能訓練記録 As cデータ_機能訓練記録01_基本
        Dim w As c月間DB_データ
        For Each w In i月間スケジュールリスト
            If w.Is通所系スケジュール = False Then
                '通所系でない場合
                GoTo SKIP
            ElseIf mCashManager.認証適用後のサービス種類別自社FK_事業所List(w.対象_サービス種類) <> w.FK_サービス事業所 Then
                GoTo SKIP
            End If

            wk機能訓練記録 = Me.f_Find機能訓練記録(w.サービス開始日時)
            If wk機能訓練記録 Is Nothing Then
                GoTo SKIP
            End If

            ' Unlike the bath rule, day rehabilitation is not accepted here.
            If w.Intサービス種類 = en.介護保険サービス種類.通所介護 OrElse
               w.Intサービス種類 = en.介護保険サービス種類.認知症対応型通所介護 OrElse
               w.Intサービス種類 = en.介護保険サービス種類.認知症対応型通所介護_介護予防 OrElse
               w.Intサービス種類 = en.介護保険サービス種類.療養通所 Then
                '条件が整っているならば
            Else
                GoTo SKIP
            End If

            Dim 事業所 As cCashJigyosyo
            事業所 = mCashManager.Get_サービス事業所情報_PK_Key(w.FK_サービス事業所)
            Dim i体制 As Integer
            i体制 = fc.ToInt(事業所.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(w.Intサービス種類), False)
            ' Any setting of 2 or more copies 機能訓練加算を算定 to the schedule; 療養通所 also receives it in
            ' 対象_78_機能訓練.
            If 2 <= i体制 Then
                w.対象_15_機能訓練 = wk機能訓練記録.機能訓練加算を算定
                If w.Intサービス種類 = en.介護保険サービス種類.療養通所 Then
                    w.対象_78_機能訓練 = wk機能訓練記録.機能訓練加算を算定
                End If
            Else
            End If

            f_Set月間スケジュール_リストBy機能訓練記録データ = True

SKIP:
        Next

    End Function
    '--------------------------------------------------------------

    Public Sub s_Makeサービス開始終了記録(adoObj As cAdo)
        Dim i日付 As Integer
        Dim i As Integer
        ' Resets all 32 day lists before reading, so a second call does not keep earlier records.
        For i = 0 To 31
            Me.DBサービス開始終了_記録ListOfリスト(i) = New List(Of cデータ_サービス開始終了記録)
        Next

        Dim w As cデータ_サービス開始終了記録
        ' Sorted by 記録日時 descending, so each day list starts out with the latest record first.
        For Each wAdo As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, String.Format("[FK_利用者] = '{0}' And {1}", Replace(Me.FK_利用者, "'", "''"), mV4_Ado.SQL_検索_日時を年月YYYYMMで絞込み("対象年月日", fc.d日付関係.西暦YM_Int(Me.請求年月_月初))), "記録日時 desc", adoObj)
            w = New cデータ_サービス開始終了記録
            w.LoadData_Ado(wAdo)
            Me.DBサービス開始終了_記録ListOfリスト(fc.d日付関係.日付D_Int(w.対象年月日)).Add(w)
        Next

        Dim w〆 As cデータ_サービス開始終了記録 = Nothing
        ' After this loop, each non-empty day list has a 〆 record at index 0. A day without 〆 is
        ' cleared, so it counts as having no records.
        For i日付 = 1 To 31

            If Not (0 < Me.DBサービス開始終了_記録ListOfリスト(i日付).Count) Then Continue For

            w〆 = Nothing
            For Each wk As cデータ_サービス開始終了記録 In Me.DBサービス開始終了_記録ListOfリスト(i日付)
                If wk._p記録区分 = en.サービス開始終了記録.〆 Then
                    w〆 = wk
                    Exit For
                End If
            Next
            ' Example: a day loaded as [中止 10:00, 〆 9:00, 開始 8:00] becomes [〆 9:00, 中止 10:00, 開始
            ' 8:00]. If there are several 〆 records, the latest one is moved to the front.
            If w〆 Is Nothing Then
                Me.DBサービス開始終了_記録ListOfリスト(i日付).Clear()
            ElseIf w〆.Equals(Me.DBサービス開始終了_記録ListOfリスト(i日付)(0)) Then
            Else
                Me.DBサービス開始終了_記録ListOfリスト(i日付).Remove(w〆)
                Me.DBサービス開始終了_記録ListOfリスト(i日付).Insert(0, w〆)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Checks the days of the billing month from the 1st to the last day. A day matches when the
    ''' first character of its weekday string equals the first character of i曜日. Returns the first
    ''' stop record found on the earliest matching day.
    ''' </summary>
    Public Function f_Findサービス中止かキャンセル記録By曜日(i曜日 As String) As cデータ_サービス開始終了記録
        Dim i日付 As Integer
        Dim d日付 As DateTime
        Dim sDayOfWeek As String
        Dim 達 As cデータ_サービス開始終了記録

        For i日付 = 1 To fc.d日付関係.日付D_Int(Me.請求年月_月末)

            d日付 = fc.d日付関係.西暦YMD_Date日指定(Me.請求年月_月初, i日付)
            sDayOfWeek = fc.d日付関係.曜日_String(d日付)
            If Mid(sDayOfWeek, 1, 1) = Mid(i曜日, 1, 1) Then

                達 = Me.f_findサービス中止かキャンセル記録Sub(fc.d日付関係.日付D_Int(d日付))
                If 達 IsNot Nothing Then
                    Return 達
                End If
            End If
        Next

        Return Nothing

    End Function
    Public Function f_Findサービス中止かキャンセル記録(i対象年月日 As Date) As cデータ_サービス開始終了記録
        Return f_findサービス中止かキャンセル記録Sub(fc.d日付関係.日付D_Int(i対象年月日))
    End Function
    Private Function f_findサービス中止かキャンセル記録Sub(i日付 As Integer) As cデータ_サービス開始終了記録
        ' Returns the first キャンセル, 中止 or 欠席 record in list order, which after the 〆 record is the
        ' most recently recorded one.
        For Each w As cデータ_サービス開始終了記録 In Me.DBサービス開始終了_記録ListOfリスト(i日付)
            If w._p記録区分 = en.サービス開始終了記録.キャンセル OrElse
               w._p記録区分 = en.サービス開始終了記録.中止 OrElse
               w._p記録区分 = en.サービス開始終了記録.欠席 Then
                Return w
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' After the start/end cleanup, this is the record at index 0 whenever the day has any records.
    ''' </summary>
    Public Function f_Findサービス〆記録(i対象年月日 As Date) As cデータ_サービス開始終了記録
        For Each w As cデータ_サービス開始終了記録 In Me.DBサービス開始終了_記録ListOfリスト(fc.d日付関係.日付D_Int(i対象年月日))
            If w._p記録区分 = en.サービス開始終了記録.〆 Then
                Return w
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Because of the descending sort, this returns the most recently recorded 終了 record for the
    ''' day.
    ''' </summary>
    Public Function f_Findサービス終了記録(i対象年月日 As Date) As cデータ_サービス開始終了記録

        For Each w As cデータ_サービス開始終了記録 In Me.DBサービス開始終了_記録ListOfリスト(fc.d日付関係.日付D_Int(i対象年月日))
            If w._p記録区分 = en.サービス開始終了記録.終了 Then
                Return w
            End If
        Next
        Return Nothing
    End Function


End Class
