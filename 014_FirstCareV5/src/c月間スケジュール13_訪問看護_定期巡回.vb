' Builds one monthly billing schedule row for periodic-patrol visiting nursing from a
' care-insurance record, covering validation, service code, units, date lines and sort and
' aggregate keys, then appends any add-on rows to _オプション行リスト. The constructor does all of this in
' one pass. On the first construction it copies the shared Code fields by reflection from
' c月間スケジュール13_訪問看護. The record is kept in 介護保険情報_13訪問看護_定期巡回 so the two override methods can later
' write it into weekly or monthly DB data. Callers read the add-on rows by index through
' Getオプション行リスト.
Imports FCLib
Imports FCLib.fc
Public Class c月間スケジュール13_訪問看護_定期巡回
    Inherits c請求_基本

    ' <summary> 特別地域加算２０／１００</summary>
    Public Shared Code特別地域加算２ As String
    ' <summary> 中山間地域等における小規模事業所加算１０／１００</summary>
    Public Shared Code中山間地域事業所加算２ As String
    ' <summary> 中山間地域等に居住する者へのサービス提供加算５／１００</summary>
    Public Shared Code中山間地域利用者加算２ As String
    ' <summary> 緊急時訪問看護加算</summary>
    Public Shared Code緊急時訪問看護加算１ As String
    ''' <summary>
    ''' Chosen instead of 加算１ when the office's facility class for this service type converts to 2.
    ''' </summary>
    Public Shared Code緊急時訪問看護加算２ As String
    ' <summary> 特別管理加算</summary>
    Public Shared Code特別管理加算Ⅰ As String
    ''' <summary>
    ''' Chosen instead of Ⅰ when 特別管理加算_区分 converts to 3.
    ''' </summary>
    Public Shared Code特別管理加算Ⅱ As String
    ' <summary> ターミナルケア</summary>
    Public Shared Codeターミナルケア加算 As String
    ''' <summary>
    ''' Like the fields above, these get values only from the name-matching copy in the constructor,
    ''' so each needs a public field of the same name on c月間スケジュール13_訪問看護.
    ''' </summary>
    Public Shared Codeサービス提供体制強化加算２ As String
    Public Shared Code初回加算 As String
    Public Shared Code退院時共同指導加算 As String
    Public Shared Code介護連携強化加算 As String
    Public Shared Code特別地域加算２日割 As String
    Public Shared Code中山間地域事業所加算２日割 As String
    Public Shared Code中山間地域利用者加算２日割 As String
    Public Shared Code看護体制強化加算 As String

    ''' <summary>
    ''' Bounds-checked access to the add-on rows: a negative index or one at or past Count returns
    ''' Nothing. For example, with two rows index 2 returns Nothing, so callers can loop until
    ''' Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If (0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count) Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function

    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Filled only by the constructor, in a fixed order: terminal care, first visit, care
    ''' coordination, nursing system, emergency visit, special management, discharge guidance, then
    ''' service provision. Each key starts with the office number and ".1.2." so the rows sort
    ''' beneath the base row.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    ''' <summary>
    ''' isErrAssertなし picks the error mode. When it is True, the first failed check puts a message
    ''' in ErrMsg and returns early, leaving the row partly built. When it is False, each problem is
    ''' recorded as an error code and construction goes on.
    ''' </summary>
    Public Sub New(ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal i公費リスト As List(Of c請求_公費情報), ByVal i介護保険情報 As c介護保険_00基本)
        ' i介護保険情報 must be a c介護保険_13訪問看護_定期巡回, because the last argument casts it with CType. The
        ' address argument joins prefecture, city and the two other parts with no separator.
        MyBase.New(i更新キー, i介護保険情報.dbFK_サービス事業所, i介護保険情報._pCash事業所情報.事業所番号, i介護保険情報._pCash事業所情報.地域区分,
                   i介護保険情報._pCash事業所情報.事業区分, i介護保険情報._pCash事業所情報.GetMeisyoByService, i介護保険情報._pCash事業所情報.GetKobetuMeisyo(i介護保険情報._pサービス種類),
                   i介護保険情報._pCash事業所情報.名称, i介護保険情報._pCash事業所情報.住所_郵便番号, i介護保険情報._pCash事業所情報.住所_都道府県 & i介護保険情報._pCash事業所情報.住所_市区町村 & i介護保険情報._pCash事業所情報.住所_その他 & i介護保険情報._pCash事業所情報.住所_その他2,
                  i介護保険情報._pCash事業所情報.TEL, i介護保険情報._pCash事業所情報.FAX, i介護保険情報._pCash事業所情報.GetKobetuWaribiki(i介護保険情報._pサービス種類), i介護保険情報.dbM減算区分,
                  i介護保険情報._pCash事業所情報.GetKobetuTokutiKasan(i介護保険情報._pサービス種類), False, False, 'Falseは2013加算フラグ
                  i介護保険情報.dbサービス提供体制加算,
                  False,
                  i介護保険情報.db処遇改善加算, False, en.送迎減算.不明, "", CStr(i介護保険情報._pサービス種類), "", Date.MinValue, "", Date.MinValue, Nothing, CType(i介護保険情報, c介護保険_13訪問看護_定期巡回).FK_サテライト)
        ' Copies each shared field whose name starts with "Code" from c月間スケジュール13_訪問看護 into the
        ' same-named shared field here. GetValue and SetValue take Nothing because the fields are
        ' Shared.
        If (Me.Code特別地域加算２ = "") Then
            '処理を書くのはココだけ
            Dim fld As Reflection.FieldInfo
            Dim sfld As Reflection.FieldInfo
            For Each fld In GetType(c月間スケジュール13_訪問看護).GetFields
                If "Code" = Mid(fld.Name, 1, 4) Then
                    '共通Mschedule.Codexxxをこのマネージにも設定する
                    For Each sfld In Me.GetType.GetFields
                        If fld.Name = sfld.Name Then
                            ' Exit For stops at the first field whose name matches.
                            sfld.SetValue(Nothing, fld.GetValue(Nothing))
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
        ' The record is stored in a field as well, because the weekly and monthly DB overrides
        ' read it after construction.
        Dim 定期巡回情報 As c介護保険_13訪問看護_定期巡回
        介護保険情報_13訪問看護_定期巡回 = i介護保険情報
        定期巡回情報 = 介護保険情報_13訪問看護_定期巡回
        Me.サービス開始_日時 = 定期巡回情報.dbサービス開始日時
        Me.サービス終了_日時 = 定期巡回情報.dbサービス終了日時
        Dim 定期巡回サービス種別 As en.訪問看護_定期巡回用サービス種別 = 定期巡回情報._t訪問看護_サービス種別

        '日割タイプ

        If 0 < 定期巡回情報.dbM日割_開始日付 Then
            Is日割タイプ = True
            日割_サービス開始日付 = 定期巡回情報.dbM日割_開始日付
            日割_サービス終了日付 = 定期巡回情報.dbM日割_終了日付
            日割_日数 = 0
            If 定期巡回情報._pIs日割タイプ Then
                日割_日数 = 定期巡回情報.dbM日割_終了日付 - 定期巡回情報.dbM日割_開始日付 + 1
            End If
        End If
        '日割_月間リストは、同じインスタンスを共有
        日割_月間リスト = 定期巡回情報._p日割_月間スケジュールList
        算定単位 = en.スケジュール_算定単位.月1回限度
        Dim iv要介護度 As Integer = 0
        If 定期巡回情報._pM要介護度 <> "" Then
            ' Takes the last character of the care level, narrows it to half-width and converts
            ' it, so "要介護３" gives 3.
            iv要介護度 = FCLib.fc.ToInt(StrConv(Mid(定期巡回情報._pM要介護度, Len(定期巡回情報._pM要介護度)), vbNarrow))
        End If
        Me.ErrMsg = ""
        ' Flags the care level only when a start time exists and the level is not one of 要介護１ to
        ' ５, so a record with no start time never raises this error.
        Dim iErr要介護度 As Boolean = ((Not FCLib.mAdo.isNullDate(定期巡回情報.dbサービス開始日時)) AndAlso (定期巡回情報._pM要介護度 <> "要介護１") _
                                    And (定期巡回情報._pM要介護度 <> "要介護２") And (定期巡回情報._pM要介護度 <> "要介護３") _
                                    And (定期巡回情報._pM要介護度 <> "要介護４") And (定期巡回情報._pM要介護度 <> "要介護５"))
        If iErr要介護度 Then
            ' The error code is set before the mode check, so it is recorded in both modes.
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
        End If
        Dim iE事業所未指定 As Boolean
        iE事業所未指定 = ("" = 定期巡回情報._pCash事業所情報.PK_サービス事業者)
        Dim iE開始時間未指定 As Boolean
        iE開始時間未指定 = (FCLib.mAdo.isNullDate(定期巡回情報.dbサービス開始日時))
        Dim iE終了時間未指定 As Boolean
        ' An end time that is not later than the start time counts as missing, so equal times fail
        ' too.
        iE終了時間未指定 = (FCLib.mAdo.isNullDate(定期巡回情報.dbサービス終了日時) OrElse Not (定期巡回情報.dbサービス開始日時 < 定期巡回情報.dbサービス終了日時))
        Dim iE小規模多のサービス種別未指定 As Boolean
        ' Any service kind outside these six is treated as unselected.
        iE小規模多のサービス種別未指定 = (en.訪問看護_定期巡回用サービス種別.訪問 <> 定期巡回サービス種別 AndAlso
                         en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 <> 定期巡回サービス種別 AndAlso
                         en.訪問看護_定期巡回用サービス種別.介護予防訪問 <> 定期巡回サービス種別 AndAlso
                         en.訪問看護_定期巡回用サービス種別.介護予防訪問看護 <> 定期巡回サービス種別 AndAlso
                         en.訪問看護_定期巡回用サービス種別.介護予防訪問特別指示減算 <> 定期巡回サービス種別 AndAlso
                         en.訪問看護_定期巡回用サービス種別.訪問看護基本の利用なし <> 定期巡回サービス種別
                         )
        Dim iE特別管理加算未指定 As Boolean
        iE特別管理加算未指定 = False
        ' Message mode checks in this order: care level, office, service kind, then times. The
        ' time checks are skipped for the special-instruction reduction, which carries no visit
        ' times.
        If isErrAssertなし Then
            If (iErr要介護度) Then
                Me.ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(定期巡回情報._pサービス種類, en.Getサービス種類名称_オプション.番号なし, False) &
                    "」をスケジュールできません"
                Exit Sub
            End If
            If (iE事業所未指定) Then
                Me.ErrMsg = "事業所を指定してください"
                Exit Sub
            End If
            If (iE小規模多のサービス種別未指定) Then
                Me.ErrMsg = "指定区分を選択し、利用サービスを選択してください"
                Exit Sub
            End If
            If en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 = 定期巡回サービス種別 Then
            Else
                If (iE開始時間未指定) Then
                    Me.ErrMsg = "開始時間を指定してください"
                    Exit Sub
                End If
                If (iE終了時間未指定) Then
                    Me.ErrMsg = "終了時間を指定してください"
                    Exit Sub
                End If
                If (iE特別管理加算未指定) Then
                    Me.ErrMsg = "特別管理加算のⅠかⅡを選択してください"
                End If
            End If
        Else
            If (iE事業所未指定) Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If
            If (iE開始時間未指定) Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If (iE終了時間未指定) Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
            If (iE小規模多のサービス種別未指定) Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_小規模多_サービス種別)
            End If
        End If
        '====================================================
        'サービスコード、サービス単位数
        Dim sSubject As String = ""
        Dim sServiceCode As String = ""
        Dim sMstMessage As String = ""
        Dim iTan As Integer = 0
        ' Fills the record's service code and name; they are copied onto this row below.
        Call c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(介護保険情報_13訪問看護_定期巡回)
        If isErrAssertなし And sMstMessage <> "" Then
            Me.ErrMsg = sMstMessage : Exit Sub
        Else
            ' A missing code is recorded, but the row is still built.
            If ("" = 定期巡回情報.dbMサービスコード) Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            Me.サービスコード = 定期巡回情報.dbMサービスコード
            Me.サービス名称 = 定期巡回情報.dbMサービス名称
            ' Looks up name and units as of the start date, using the service type followed by the
            ' code as the key; an empty name or zero units are each flagged as separate errors.
            Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(定期巡回情報.dbサービス開始日時,
                                                           CStr(定期巡回情報._pサービス種類) & Me.サービスコード,
                                                           sSubject, iTan,
                                                           Date.MinValue, "")
            If ("" = sSubject) Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            If (iTan = 0) Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
            Me.サービス単位数 = iTan
            ' A nonzero office discount is appended to 摘要 as a percent, so 5 gives "5%".
            If 0.0 <> 定期巡回情報._pCash事業所情報.GetKobetuWaribiki(定期巡回情報._pサービス種類) Then
                Me.摘要 = Me.摘要 & CStr(定期巡回情報._pCash事業所情報.GetKobetuWaribiki(定期巡回情報._pサービス種類)) & "%"
            End If
        End If
        ' The special-instruction reduction is charged per day instead of the monthly limit set
        ' earlier.
        If en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 = 定期巡回サービス種別 Then
            算定単位 = en.スケジュール_算定単位.一日につき
        End If
        '===================================================
        '公費のリストをフィルタ
        Dim i公費のリスト As List(Of c請求_公費情報)
        ' The filtered public-expense list is passed to every detail-line call below, for the base
        ' row and for each add-on row.
        i公費のリスト = c請求_基本.Adj公費リスト(定期巡回情報._pサービス種類, i公費リスト)
        '======================================
        '日割の場合は、リストは、開始と終了の１だけにする。
        Dim date日割_始, date日割_終 As Date
        If 定期巡回情報._pIs日割タイプ Then
            date日割_始 = fc.d日付関係.西暦YMD_Date日指定(定期巡回情報.dbサービス開始日時, 定期巡回情報.dbM日割_開始日付)
            date日割_終 = fc.d日付関係.西暦YMD_Date日指定(定期巡回情報.dbサービス終了日時, 定期巡回情報.dbM日割_終了日付)
        End If
        '======================================
        Call c請求_基本.Add明細行_日付リスト(Me, 定期巡回情報.dbサービス開始日時, 定期巡回情報.dbサービス終了日時, Integer.MinValue, i公費のリスト, False, , False)
        Dim 利用実績用 As String = ".1.1."
        If en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 = 定期巡回サービス種別 Then
            利用実績用 = ".2.7"
        End If
        ' The aggregation key is built as office number, usage segment, service type, service
        ' code, start time and end time.
        Me.利用提供票用集計キー = 定期巡回情報._pCash事業所情報.事業所番号 &
                利用実績用 & CStr(定期巡回情報._pサービス種類) & "." & Me.サービスコード & "." &
                fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時)
        ' The special-instruction prefix "1.23:59." makes that row sort after rows whose
        ' start-time text is lower.
        Dim 等_ソート As String = "1."
        If (en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 = 定期巡回サービス種別) Then
            等_ソート = "1.23:59." '訪看特別指示減算の場合、２項目目から
        End If
        Me.画面表示用ソートキー = 等_ソート & fc.d日付関係.時間HM(Me.サービス開始_日時) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時) & "." & CStr(定期巡回情報._intサービス種類) & "." & Mid(定期巡回情報.dbサービス種別, 1, 1) & "." & 定期巡回情報.dbFK_サービス事業所
        ' The special-instruction reduction gets no add-on rows.
        If en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 = 定期巡回サービス種別 Then
        Else
            Dim ソート及Uコード As String = ".1.2." '基本サービスの下の階層へのソート
            Dim sCode As String
            sCode = ""
            ' Terminal-care-only rows take the death date as their start, end and 摘要, and get no
            ' other add-ons.
            If 定期巡回情報._pIsターミナルケアのみ算定 Then
                Me.Isターミナルケア加算のみ算定 = 定期巡回情報._pIsターミナルケアのみ算定
                Me.摘要 = fc.d日付関係.__西暦YYYYMMDD_内部用(定期巡回情報._p13看護系_ターミナルケア加算_月単位情報_死亡日)
                Me.サービス開始_日時 = 定期巡回情報._p13看護系_ターミナルケア加算_月単位情報_死亡日
                Me.サービス終了_日時 = Me.サービス開始_日時
            Else
                ' Terminal care is added only when the month-level record's office matches this
                ' row's office. Emergency visit and special management below use the same test.
                If ("" <> 定期巡回情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 AndAlso
                    Me.FK_事業所 = 定期巡回情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所) Then
                    sCode = Codeターミナルケア加算
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.一月につき))
                    Call c請求_基本.Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                End If
                If FCLib.mAdo.isNullDate(定期巡回情報._p13看護系_ターミナルケア加算_月単位情報_死亡日) = False Then
                    ' At this point the list holds at most the terminal-care row, so only that row
                    ' can receive the death date.
                    If 0 < _オプション行リスト.Count Then
                        _オプション行リスト(_オプション行リスト.Count - 1).摘要 = FCLib.fc.d日付関係.__西暦YYYYMMDD_内部用(定期巡回情報._p13看護系_ターミナルケア加算_月単位情報_死亡日)
                    End If
                End If
                If (cVal.Isあり(定期巡回情報.db初回加算)) Then
                    sCode = Code初回加算
                    ' The first-visit add-on alone uses the once-a-month limit; the others use
                    ' 一月につき or, for discharge guidance, the setting chosen below.
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.月1回限度))
                    Call c請求_基本.Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                End If
                If (cVal.Isあり(定期巡回情報.db介護連携強化加算)) Then
                    sCode = Code介護連携強化加算
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.一月につき))
                    Dim o介護連携強化加算行 As c請求_基本 = _オプション行リスト(_オプション行リスト.Count - 1)
                    Call c請求_基本.Add明細行_日付リスト(o介護連携強化加算行, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                    ' The care-coordination row shows 出席日 through 日付D, while the nursing-system
                    ' row below formats the same date with __西暦YYYYMMDD_内部用.
                    o介護連携強化加算行.摘要 = fc.d日付関係.日付D(定期巡回情報.db出席日)
                End If
                If cVal.Isあり(定期巡回情報.db看護体制強化加算) Then
                    sCode = Code看護体制強化加算
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.一月につき))
                    Dim o看護体制強化加算行 As c請求_基本 = _オプション行リスト(_オプション行リスト.Count - 1)
                    Call c請求_基本.Add明細行_日付リスト(o看護体制強化加算行, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                    o看護体制強化加算行.摘要 = fc.d日付関係.__西暦YYYYMMDD_内部用(定期巡回情報.db出席日)
                End If
                If ("" <> 定期巡回情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 AndAlso
                    Me.FK_事業所 = 定期巡回情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所) Then
                    sCode = Code緊急時訪問看護加算１
                    If 2 = fc.ToInt(定期巡回情報._pCash事業所情報.f_Get事象優先_事業所体制_施設区分(定期巡回情報._intサービス種類)) Then
                        sCode = Code緊急時訪問看護加算２
                    End If
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.一月につき))
                    Call c請求_基本.Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                End If
                If ("" <> 定期巡回情報._p13看護系_特別管理加算_月単位情報_FK_事業所 AndAlso
                    Me.FK_事業所 = 定期巡回情報._p13看護系_特別管理加算_月単位情報_FK_事業所) Then
                    sCode = Code特別管理加算Ⅰ
                    If 3 = fc.ToInt(定期巡回情報._p13看護系_特別管理加算_区分) Then
                        sCode = Code特別管理加算Ⅱ
                    End If
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.一月につき))
                    Call c請求_基本.Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                End If
                Dim 退院時共同指導加算回数 As Integer = 0
                Dim 退院時共同指導加算指導日 As String = ""
                Dim 退院時共同指導加算 As Boolean = False
                ' Checks each of the two discharge-guidance slots, counting it when its service
                ' type and office match this row. The count ends as 0, 1 or 2, and the dates are
                ' joined as "MMDD,MMDD" when both match.
                If (Me.intサービス種類 = 定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_サービス種類1 _
                        AndAlso "" <> 定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 _
                        AndAlso Me.FK_事業所 = 定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1) Then
                    退院時共同指導加算 = True
                    退院時共同指導加算回数 += 1
                    退院時共同指導加算指導日 = FCLib.fc.d日付関係.__西暦MMDD_内部用(定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_指導日1)
                End If
                If (Me.intサービス種類 = 定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_サービス種類2 _
                        AndAlso "" <> 定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 _
                        AndAlso Me.FK_事業所 = 定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2) Then
                    退院時共同指導加算 = True
                    退院時共同指導加算回数 += 1
                    If 2 <= 退院時共同指導加算回数 Then  'この場合はココに来ていはないが、そのうち２人目入ったら？？？
                        退院時共同指導加算指導日 = 退院時共同指導加算指導日 & "," & FCLib.fc.d日付関係.__西暦MMDD_内部用(定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_指導日2)
                    Else
                        退院時共同指導加算指導日 = FCLib.fc.d日付関係.__西暦MMDD_内部用(定期巡回情報._p13看護系_退院時共同指導加算_月単位情報_指導日2)
                    End If
                End If
                If (退院時共同指導加算) Then
                    Dim filter As en.スケジュール_算定単位
                    filter = en.スケジュール_算定単位.一月につき
                    ' An ini setting raises the limit to twice a month. The count is stored on the
                    ' row and also passed to the detail-line routine.
                    If (PropIni.Is訪問看護_退院時共同指導加算2回) Then filter = en.スケジュール_算定単位.月2回限度
                    sCode = Code退院時共同指導加算
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, filter))
                    _オプション行リスト(_オプション行リスト.Count - 1).月単位の算定時の回数 = 退院時共同指導加算回数
                    Call c請求_基本.Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, 退院時共同指導加算回数, False)
                    _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 退院時共同指導加算指導日
                End If
                If (cVal.Isあり(定期巡回情報.dbサービス提供体制加算)) Then
                    sCode = Codeサービス提供体制強化加算２
                    _オプション行リスト.Add(New c請求_基本(Me, sCode, 定期巡回情報._pCash事業所情報.事業所番号 & ソート及Uコード & CStr(定期巡回情報._pサービス種類) & "." & sCode, en.スケジュール_算定単位.一月につき))
                    Call c請求_基本.Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費のリスト, True, , False)
                End If
            End If
        End If
        対象_XX_中山間地域事業所 = 定期巡回情報.db中山間事業所加算
        対象_XX_中山間地域利用者 = 定期巡回情報.db中山間利用者加算
        定期巡回情報 = Nothing
    End Sub

    ''' <summary>
    ''' Set by the constructor; both DB override methods assert it is not Nothing.
    ''' </summary>
    Public 介護保険情報_13訪問看護_定期巡回 As c介護保険_13訪問看護_定期巡回

    ''' <summary>
    ''' Creates empty weekly data and lets the record fill it; this works only if the constructor
    ''' reached the point where the field is set.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim o週間データ As New c週間DB_データ
        FCLib.fc._Assert((介護保険情報_13訪問看護_定期巡回 IsNot Nothing), "<訪問看護<定期巡回>.週間DB設定()>介護保険情報が Nothing")
        介護保険情報_13訪問看護_定期巡回.s_Set介護保険情報To週間スケジュール等(o週間データ)
        Return o週間データ
    End Function
    ''' <summary>
    ''' Creates empty monthly data and lets the record fill it, with the same assertion as the
    ''' weekly method.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim o月間データ As New c月間DB_データ
        FCLib.fc._Assert((介護保険情報_13訪問看護_定期巡回 IsNot Nothing), "<訪問看護<定期巡回>.月間DB設定()>介護保険情報が Nothing")
        介護保険情報_13訪問看護_定期巡回.s_Set介護保険情報To月間スケジュール等(o月間データ)
        Return o月間データ
    End Function

End Class
