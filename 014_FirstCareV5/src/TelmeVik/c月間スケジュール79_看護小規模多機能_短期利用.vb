' Builds one monthly-schedule billing row for short-term use of nursing small-scale
' multifunctional care from a care-insurance record, and writes that record back to weekly and
' monthly schedule data. The constructor fills the base row from the office's cached details. It
' checks care level, office, start and end times and staffing, then either stops with a message or
' records error codes and carries on. It then looks up the service name and units, adds one detail
' line for the stay, builds sort and aggregation keys, and adds at most one
' service-provision-system option row. Both DB-output methods assert that the stored insurance
' record is set.
Imports FirstCareV5
Imports FCLib

    Public Class c月間スケジュール79_看護小規模多機能_短期利用
        Inherits c請求_基本

#Region "サービス提供体制加算"

        ''' <summary>
        ''' Shared by every instance and not assigned in this class; the constructor reads one of
        ''' these as the code for the option row.
        ''' </summary>
        Public Shared Codeサービス提供体制加算Ⅰイ As String
        Public Shared Codeサービス提供体制加算Ⅰロ As String
        Public Shared Codeサービス提供体制加算Ⅱ As String
        Public Shared Codeサービス提供体制加算Ⅲ As String

#End Region

#Region "処遇改善加算"

        Public Shared Code処遇改善加算Ⅰ As String
        Public Shared Code処遇改善加算Ⅱ As String
        Public Shared Code処遇改善加算Ⅲ As String
        Public Shared Code処遇改善加算Ⅳ As String
        Public Shared Code処遇改善加算Ⅴ As String

        Public Shared Code処遇改善加算Ⅰ_H2903 As String
        Public Shared Code処遇改善加算Ⅱ_H2903 As String
        Public Shared Code処遇改善加算Ⅲ_H2903 As String
        Public Shared Code処遇改善加算Ⅳ_H2903 As String

        Public Shared Code特定処遇改善加算Ⅰ As String
        Public Shared Code特定処遇改善加算Ⅱ As String

#End Region

        ''' <summary>
        ''' オプション行リスト
        ''' </summary>
        Public _オプション行リスト As New List(Of c請求_基本)

        ''' <summary>
        ''' ｻｰﾋﾞｽ(?)介護保険情報
        ''' </summary>
        Public _s介護保険情報_79看護小規模多機能_短期利用 As c介護保険_79看護小規模多機能_短期利用

        ''' <summary>
        ''' When isErrAssertなし is True, the first failed check sets ErrMsg and returns early,
        ''' leaving the row without detail or option lines; otherwise failures only add error codes
        ''' and the row is still built.
        ''' </summary>
        Public Sub New(ByVal isErrAssertなし As Boolean,
                       ByVal i更新キー As String,
                       ByVal i公費リスト As List(Of c請求_公費情報),
                       ByVal i介護保険情報 As c介護保険_00基本)

            ' The address is the prefecture, city and two extra parts joined with no separator,
            ' and the transport reduction is passed as unknown.
            MyBase.New(i更新キー,
                       i介護保険情報.dbFK_サービス事業所,
                       i介護保険情報._pCash事業所情報.事業所番号,
                       i介護保険情報._pCash事業所情報.地域区分,
                       i介護保険情報._pCash事業所情報.事業区分,
                       i介護保険情報._pCash事業所情報.GetMeisyoByService,
                       i介護保険情報._pCash事業所情報.GetKobetuMeisyo(i介護保険情報._pサービス種類),
                       i介護保険情報._pCash事業所情報.名称,
                       i介護保険情報._pCash事業所情報.住所_郵便番号,
                       i介護保険情報._pCash事業所情報.住所_都道府県 & i介護保険情報._pCash事業所情報.住所_市区町村 & i介護保険情報._pCash事業所情報.住所_その他 & i介護保険情報._pCash事業所情報.住所_その他2,
                       i介護保険情報._pCash事業所情報.TEL,
                       i介護保険情報._pCash事業所情報.FAX,
                       i介護保険情報._pCash事業所情報.GetKobetuWaribiki(i介護保険情報._pサービス種類),
                       i介護保険情報.dbM減算区分, i介護保険情報._pCash事業所情報.GetKobetuTokutiKasan(i介護保険情報._pサービス種類), cVal.Is該当(i介護保険情報.db中山間事業所加算), cVal.Is該当(i介護保険情報.db中山間利用者加算), i介護保険情報.dbサービス提供体制加算, False, i介護保険情報.db処遇改善加算, i介護保険情報.db特定処遇改善加算, cVal.Is該当(i介護保険情報.dbM同一居住減算),
                       en.送迎減算.不明, "", CStr(i介護保険情報._pサービス種類), i介護保険情報.dbFK_利用者, i介護保険情報.dbサービス開始日時)

            ' Both DB-output methods read this field, so it must be set here before anything else
            ' can fail.
            _s介護保険情報_79看護小規模多機能_短期利用 = i介護保険情報

            Dim bErr要介護度未設定 As Boolean
            Dim bErr事業所未指定 As Boolean
            Dim bErr開始時間未設定 As Boolean
            Dim bErr終了時間未設定 As Boolean
            Dim bErr職員欠員または定員超過 As Boolean
            Dim int要介護度 As Integer
            Dim str名称 As String
            Dim str件数 As String
            Dim int単位数 As Integer
            Dim strErrMsg As String
            Dim cols公費_公費リスト As List(Of c請求_公費情報)

            With _s介護保険情報_79看護小規模多機能_短期利用

                サービス開始_日時 = .dbサービス開始日時
                サービス終了_日時 = .dbサービス終了日時

                'サービス種類名称
                Dim sサービス種類名称 As String
                sサービス種類名称 = Getサービス種類名称(i介護保険情報._pサービス種類, en.Getサービス種類名称_オプション.番号つき, False)

                算定単位 = en.スケジュール_算定単位.一日につき '--- 1 ---

                '要介護度の取得
                int要介護度 = 0
                ' The care level's last character is narrowed from full-width to half-width and
                ' then parsed, so "要介護３" gives 3.
                If "" <> ._pM要介護度 Then
                    '要介護と要支援は数字で取得
                    int要介護度 = fc.ToInt(StrConv(Mid((._pM要介護度), Len(._pM要介護度)), VbStrConv.Narrow, 0), False)
                End If

                'エラーメッセージ全消去
                ErrMsg = ""

                ' The first term is False when the start date is null or the level is 要介護１, so
                ' this flag is True only when a start date exists and the level is none of 要介護１ to
                ' ５; for example, 要支援２ with a start date gives True.
                bErr要介護度未設定 = If(mAdo.isNullDate(.dbサービス開始日時) OrElse ._pM要介護度 = "要介護１", False, True) And (._pM要介護度 <> "要介護２") And (._pM要介護度 <> "要介護３") And (._pM要介護度 <> "要介護４") And (._pM要介護度 <> "要介護５")
                ' This error code is recorded in both modes, before the mode is checked.
                If bErr要介護度未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)

                ' An empty service-provider key on the cached office record counts as no office
                ' chosen.
                bErr事業所未指定 = "" = ._pCash事業所情報.PK_サービス事業者
                bErr開始時間未設定 = mAdo.isNullDate(.dbサービス開始日時)  '--- 22 ---
                ' A start equal to or after the end counts as a missing end time, as well as a
                ' null end.
                bErr終了時間未設定 = mAdo.isNullDate(.dbサービス終了日時) OrElse .dbサービス開始日時 >= .dbサービス終了日時 '--- 22 ---
                ' True only when the reduction category is non-empty and contains none of "なし",
                ' "超" or "欠".
                bErr職員欠員または定員超過 = (Not .dbM減算区分 = "") And (0 = InStr(.dbM減算区分, "なし") And 0 = InStr(.dbM減算区分, "超") And 0 = InStr(.dbM減算区分, "欠"))

                'エラーメッセージ
                If (isErrAssertなし) Then
                    ' The order of these checks sets which single message is shown; the staffing
                    ' flag is never reported in this mode.
                    If bErr要介護度未設定 Then
                        ErrMsg = "指定の日付は、要介護度が異なるため「" & Getサービス種類名称(._pサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                        Return
                    ElseIf bErr事業所未指定 Then
                        ErrMsg = "事業所を指定してください"
                        Return
                    ElseIf bErr開始時間未設定 Then
                        ErrMsg = "開始時間を指定してください"
                        Return

                    ElseIf bErr終了時間未設定 Then
                        ErrMsg = "終了時間を指定してください"
                        Return
                    Else
                        '職員欠員がある場合の表示はまだない
                    End If
                Else
                    '--- 22 ---
                    If bErr事業所未指定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
                    ' These codes accumulate, so one row can carry several errors at once.
                    If bErr開始時間未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
                    If bErr終了時間未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
                    If bErr職員欠員または定員超過 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
                End If

                str名称 = ""
                str件数 = ""
                strErrMsg = ""
                int単位数 = 0
                ' The service code and name read below come from the insurance record after this
                ' call.
                Call c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(_s介護保険情報_79看護小規模多機能_短期利用)
                If (isErrAssertなし And strErrMsg <> "") Then
                    ErrMsg = strErrMsg
                    Return
                End If

                'M_SERVICEから検索
                If "" = .dbMサービスコード Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード) '--- 22 ---
                サービスコード = .dbMサービスコード
                サービス名称 = .dbMサービス名称

                ' The lookup key is the service type number followed directly by the service code;
                ' the name and unit count come back through the ByRef arguments.
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.dbサービス開始日時, ._intサービス種類 & .dbMサービスコード, str名称, int単位数, DateTime.MinValue, "") '---- 41 ---
                ' A missing name or a zero unit count only flags the row and does not stop
                ' construction.
                If "" = str名称 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可) '--- 22 ---
                If 0 = int単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可) '--- 22 ---
                サービス単位数 = int単位数

                '割引適用があれば摘要に記載
                If 0D <> ._pCash事業所情報.GetKobetuWaribiki(._pサービス種類) Then 摘要 = 摘要 & ._pCash事業所情報.GetKobetuWaribiki(._pサービス種類) & "%"

                'A1メイン行--------------------------------------------------------------------------------------------------------------------------------------------
                cols公費_公費リスト = Adj公費リスト(._pサービス種類, i公費リスト)

                ' These two dates are set only for per-day (日割) types and stay at their default
                ' otherwise.
                Dim dt日割_開始日時 As DateTime '課題(利用料金の日割り対応) -------------------------------------------------
                Dim dt日割_終了日時 As DateTime
                If ._pIs日割タイプ Then
                    'サービス提供時間(開始時間2,終了時間2)を日割表示する場合は日付判定が必要
                    dt日割_開始日時 = fc.d日付関係.西暦YMD_Date日指定(.dbサービス開始日時, .dbM日割_開始日付)
                    dt日割_終了日時 = fc.d日付関係.西暦YMD_Date日指定(.dbサービス終了日時, .dbM日割_終了日付)
                End If
                ' The cast throws InvalidCastException if the record is not a c介護保険_73_75_77_共通.
                _小規模系_短期利用_前月以前の入所日 = CType(i介護保険情報, c介護保険_73_75_77_共通).db短期利用_前月以前の入所日
                _小規模系_短期利用_翌月以降の退所日 = CType(i介護保険情報, c介護保険_73_75_77_共通).db短期利用_翌月以降の退所日
                '注！月間＝介護保険情報.サービス開始年月日の対象月以降はサービス開始年月日と決定。したがって必ず一つのみ
                Add明細行_日付リスト(Me, .dbサービス開始日時, .dbサービス終了日時, Integer.MinValue, cols公費_公費リスト, False, 1, False, Nothing, "", "")
                '利用提供票用集計キー ---- 40 ---
                利用提供票用集計キー = ._pCash事業所情報.事業所番号 & ".1.1." & ._pサービス種類 & "." & サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False)
                画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False) & "." & ._intサービス種類 & "." & .dbFK_サービス事業所

                '---ｵﾌﾟｼｮﾝ行---
                Dim str対応するオプションコード As String = ".1.2."

                ' Holds the selected additional-charge code, which also becomes the last part of
                ' the option row's key.
                Dim str対応する摘要 As String = ""
                ' Only the first character of the service-provision setting is tested: "5" selects
                ' Ⅰイ, "2" Ⅰロ, "3" Ⅱ and "4" Ⅲ. Because each branch tests a different character, at
                ' most one row is added, and an empty or other value adds none. The key uses
                ' ".1.2." where the main row uses ".1.1.", which keeps it distinct from the main
                ' row's key for the same office and service type.
                If "5" = Mid(.dbサービス提供体制加算, 1, 1) Then
                    str対応する摘要 = Codeサービス提供体制加算Ⅰイ
                    ' The row just added is reached through Count - 1. It gets the same date span
                    ' as the main row and also receives the main row's 摘要, so any discount
                    ' percentage is carried over.
                    _オプション行リスト.Add(New c請求_基本(Me, str対応する摘要, ._pCash事業所情報.事業所番号 & str対応するオプションコード & ._pサービス種類 & "." & str対応する摘要, en.スケジュール_算定単位.一日につき))
                    Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, cols公費_公費リスト, True, 1, False, Nothing, "", "")
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                End If
                ' These are the same three steps as the "5" branch, written on one line.
                If "2" = Mid(.dbサービス提供体制加算, 1, 1) Then
                    str対応する摘要 = Codeサービス提供体制加算Ⅰロ : _オプション行リスト.Add(New c請求_基本(Me, str対応する摘要, ._pCash事業所情報.事業所番号 & str対応するオプションコード & ._pサービス種類 & "." & str対応する摘要, en.スケジュール_算定単位.一日につき)) : Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, cols公費_公費リスト, True, 1, False, Nothing, "", "") : _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                End If
                If "3" = Mid(.dbサービス提供体制加算, 1, 1) Then
                    str対応する摘要 = Codeサービス提供体制加算Ⅱ : _オプション行リスト.Add(New c請求_基本(Me, str対応する摘要, ._pCash事業所情報.事業所番号 & str対応するオプションコード & ._pサービス種類 & "." & str対応する摘要, en.スケジュール_算定単位.一日につき)) : Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, cols公費_公費リスト, True, 1, False, Nothing, "", "") : _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                End If
                If "4" = Mid(.dbサービス提供体制加算, 1, 1) Then
                    str対応する摘要 = Codeサービス提供体制加算Ⅲ : _オプション行リスト.Add(New c請求_基本(Me, str対応する摘要, ._pCash事業所情報.事業所番号 & str対応するオプションコード & ._pサービス種類 & "." & str対応する摘要, en.スケジュール_算定単位.一日につき)) : Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, cols公費_公費リスト, True, 1, False, Nothing, "", "") : _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
                End If

            End With
        End Sub

        ''' <summary>
        ''' An index outside 0 to Count - 1, including a negative one, returns Nothing. Callers can
        ''' therefore read rows from 0 upward until Nothing comes back.
        ''' </summary>
        Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
            If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
                Return _オプション行リスト.Item(i行番号)
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' All field values come from the stored insurance record; this row's computed values are
        ''' not used.
        ''' </summary>
        Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
            Dim wDB As New c週間DB_データ
            fc._Assert(_s介護保険情報_79看護小規模多機能_短期利用 IsNot Nothing, "<看護小規模多機能(短期利用).月間DB設定()>介護保険情報が Nothing")
            _s介護保険情報_79看護小規模多機能_短期利用.s_Set介護保険情報To週間スケジュール等(wDB)

            Return wDB
        End Function


        ''' <summary>
        ''' The entry date from before this month goes only onto day 1. The exit date after this
        ''' month goes only onto the last day of the start date's month, so in a 30-day month only
        ''' i日付 = 30 gets it.
        ''' </summary>
        Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
            Dim mDB As New c月間DB_データ
            fc._Assert(_s介護保険情報_79看護小規模多機能_短期利用 IsNot Nothing, "<看護小規模多機能(短期利用).月間DB設定()>介護保険情報が Nothing")
            _s介護保険情報_79看護小規模多機能_短期利用.s_Set介護保険情報To月間スケジュール等(mDB)

            '注！月間＝介護保険情報.サービス開始年月日の対象月以降はサービス開始年月日と決定。したがって必ず一つのみ
            If 1 = i日付 Then mDB.対象_短期利用_前月以前の入所日 = _s介護保険情報_79看護小規模多機能_短期利用.db短期利用_前月以前の入所日
            Dim iDD As Integer
            ' The day-of-month of the month end of the service start gives the last day number, 28
            ' to 31.
            iDD = fc.d日付関係.日付D_Int(fc.d日付関係.月末(_s介護保険情報_79看護小規模多機能_短期利用.dbサービス開始日時))
            If iDD = i日付 Then mDB.対象_短期利用_翌月以降の退所日 = _s介護保険情報_79看護小規模多機能_短期利用.db短期利用_翌月以降の退所日

            Return mDB
        End Function
    End Class
