' Holds one user's claim row for a billing month and the shared procedures that work on a list of
' such rows. Set請求エラー情報 handles care-insurance records and Set請求エラー情報_医療 handles medical records.
' Each reads the month's record tables, sets every row's エラー要因, and clears Is選択済み on any row left
' with an error. The selection helpers only select rows whose エラー要因 is エラー_なし, so an error pass is
' expected to run first. Form choices are stored in the string and boolean schema fields and
' exposed through the typed properties 様式11_タイプ, Is様式7 and Is様式2_3.
Imports FCLib

Public Class cデータ_請求手順_利用者別
    Inherits cデータ_基本

    '医療秘書：



    Public Property _医療_訪問開始年月日_月途中変更対応 As Date

    ''' <summary>
    ''' Passes the medical field names to the base class's ModifyList, the same way the constructor
    ''' does for the core fields. The constructor calls this last, so these names come after the
    ''' core ones. The flags 医療_公費負担額調整_有り, 医療_精神療養費ⅠまたはⅢ and 医療_特記事項10_GAF設定済み are not passed.
    ''' </summary>
    Public Sub Welnolio_New()
        ModifyList("医療_保険種類")
        ModifyList("医療_保険者番号")
        ModifyList("医療_保険者名")
        ModifyList("医療_記号番号")
        ModifyList("医療_月内_保険開始日DD")
        ModifyList("医療_月内_保険終了日DD")
        ModifyList("医療_請求区分_療養費_区分")
        ModifyList("医療_公費_当月開始日")
        ModifyList("医療_公費_当月終了日")


    End Sub

    '医療秘書：

    Public 医療_保険種類 As String
    Public 医療_保険者番号 As String
    Public 医療_保険者名 As String
    Public 医療_記号番号 As String
    Public 医療_月内_保険開始日DD As Integer
    Public 医療_月内_保険終了日DD As Integer
    ''' <summary>
    ''' 請求の内訳（療養費）： 療養費ならTrue、その他は False
    ''' </summary>
    ''' <remarks></remarks>
    Public 医療_請求区分_療養費_区分 As Boolean
    ''' <summary>
    ''' 公費情報 （公費_当月開始日）
    ''' </summary>
    ''' <remarks></remarks>
    Public 医療_公費_当月開始日 As Date

    ''' <summary>
    ''' 公費情報(公費_当月終了日) 
    ''' </summary>
    ''' <remarks></remarks>
    Public 医療_公費_当月終了日 As Date

    ''' <summary>
    ''' 公費情報 : 公費負担額合計が調整対象で、且つ、[Ｔ_請求_公費負担額調整]に追加登録があればTrue
    ''' </summary>
    ''' <remarks></remarks>
    Public 医療_公費負担額調整_有り As Boolean = False

    ''' <summary>
    ''' Set by Set請求エラー情報_医療 when a monthly medical record's 療養費区分 contains 精神 together with Ⅰ or Ⅲ.
    ''' Is未設定__GAFトレースID reads it.
    ''' </summary>
    Public 医療_精神療養費ⅠまたはⅢ As Boolean = False

    ''' <summary>
    ''' 特記事項１０　ＧＡＦ判定の設定済み　or 未済み
    ''' </summary>
    ''' <remarks></remarks>
    Public 医療_特記事項10_GAF設定済み As Boolean = False

    ''' <summary>
    ''' Selects every row whose エラー要因 is エラー_なし and leaves the other rows' flags as they are. The
    ''' error passes have already cleared those flags.
    ''' </summary>
    Public Shared Sub SelectAll利用者_医療(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別))
        For Each li As cデータ_請求手順_利用者別 In i利用者リスト
            With li
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    .Is選択済み = True
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Medical error pass, run in four phases: mark each row as missing and collect its key; check
    ''' each row's monthly record; fetch the public-fund adjustments; confirm that monthly detail
    ''' rows exist. A last loop rescues some rows through the residence cache and deselects every
    ''' row that still has an error. The list is changed in place.
    ''' </summary>
    Public Shared Sub Set請求エラー情報_医療(ByVal i対象年月 As Date, ByRef i請求手順_利用者別リスト As List(Of cデータ_請求手順_利用者別))
        Dim cmd As FCLib.cAdo = fc.AdoObj_Seq
        Dim ms As New c医療_月単位情報_入力値Checker
        Dim 条件 As String = ""


        '利用者_FK_List　エラー要因を設定するために取得
        Dim li As cデータ_請求手順_利用者別
        ' Each row that starts error-free is first marked エラー_実績データ_なし and added to the user
        ' filter. Only rows found in the monthly table are later promoted back to エラー_なし. Rows
        ' that already carry another error are neither filtered nor reset here.
        Dim flt_RecNo As New FCLib.cSqlString
        For Each li In i請求手順_利用者別リスト
            If li.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし '一旦エラーにする。'
                flt_RecNo.Add(li.FK_利用者, "'", ",", "")
            End If
        Next

        ' Collects the FK_メイン of each matched monthly record. These keys drive the public-fund
        ' adjustment lookup after the loop.
        Dim _sql As New FCLib.cSqlString
        '月別ループ：


        For Each li In i請求手順_利用者別リスト

            条件 = String.Format("[対象年月] = '{0}' {1}", d日付関係.西暦YM_Int(i対象年月), flt_RecNo.Text("FK_利用者", True, False))

            'ここでＤＢから　状態が確定である一覧を取得。
            cmd.GetRs_SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), 条件, "")
            ' The same query is reissued for each row of the list, and the cursor is scanned until
            ' that row's FK_利用者 comes up. Exit Do stops at the first match, so only one monthly
            ' record per user is checked.
            Dim ms_err As String
            Dim _fk As String
            Do Until cmd.EOF

                _fk = cmd.GetString("FK_利用者")

                If _fk = li.FK_利用者 Then

                    ' Priority order: a state other than 確定 gives エラー_実績が暫定; otherwise 請求外フラグ
                    ' gives エラー_実績が請求対象外; otherwise a row still holding the placeholder becomes
                    ' エラー_なし. Example: state 確定 with 請求外フラグ False turns エラー_実績データ_なし into エラー_なし.
                    If cmd.GetString("状態") <> "確定" Then
                        li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績が暫定
                    ElseIf cmd.GetBoolean("請求外フラグ") = True Then
                        li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績が請求対象外
                    ElseIf li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                        li.エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                    End If


                    'エラー_必須項目
                    ms_err = ms.check月単位情報(cmd.GetString("心身の状態"),
                                                cmd.GetString("主たる傷病名１"),
                                                cmd.GetDate("指示期間_開始"),
                                                cmd.GetDate("指示期間_終了"),
                                                cmd.GetDate("指示期間２_開始"),
                                                cmd.GetDate("指示期間２_終了"),
                                                cmd.GetDate("特別指示１_開始"),
                                                cmd.GetDate("特別指示１_終了"),
                                                cmd.GetDate("特別指示２_開始"),
                                                cmd.GetDate("特別指示２_終了"),
                                                cmd.GetDate("特別指示３_開始"),
                                                cmd.GetDate("特別指示３_終了"),
                                                cmd.GetDate("精神指示期間_開始"),
                                                cmd.GetDate("精神指示期間_終了"),
                                                cmd.GetDate("精神指示期間２_開始"),
                                                cmd.GetDate("精神指示期間２_終了"),
                                                cmd.GetDate("精神特別指示１_開始"),
                                                cmd.GetDate("精神特別指示１_終了"),
                                                cmd.GetDate("精神特別指示２_開始"),
                                                cmd.GetDate("精神特別指示２_終了"),
                                                cmd.GetDate("精神特別指示３_開始"),
                                                cmd.GetDate("精神特別指示３_終了"),
                                                cmd.GetString("主治医の属する医療機関の名称"),
                                                cmd.GetString("主治医の氏名"),
                                                cmd.GetDate("訪問開始年月日"),
                                                cmd.GetBoolean("特記事項４_特地"),
                                                cmd.GetString("特記事項４_特地_利用者の住所及び片道時間"),
                                                cmd.GetString("特別地域訪問看護加算_時間"),
                                                d日付関係.西暦YM_Int(i対象年月),
                                                cmd.GetBoolean("特記事項１０_GAF"),
                                                cmd.GetString("特記事項１０_GAF判定値"),
                                                cmd.GetDate("特記事項１０_GAF判定日"),
                                                Nothing,
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                False)
                    ' The checker returns an empty string when the required items are complete.
                    ' Any other text replaces whatever error was set just above with エラー_必須項目エラー,
                    ' even エラー_実績が暫定, and the text is kept in ErrMsg.
                    If "" <> ms_err Then
                        '不備がある:
                        li.エラー要因 = en.請求_利用者JOB_定義.エラー_必須項目エラー
                        li.ErrMsg = ms_err
                    End If


                    '特記事項１０　ＧＡＦ設定済みかどうかをチェック
                    If d日付関係.西暦YM_Int(i対象年月) >= 202004 Then
                        ' The GAF flag is copied only when the target month, as a yyyymm integer,
                        ' reaches the threshold in the comparison. For earlier months it keeps its
                        ' default of False.
                        li.医療_特記事項10_GAF設定済み = cmd.GetBoolean("特記事項１０_GAF")
                    End If


                    '公費情報取得用の[FK_メイン]を記録
                    _sql.Add(cmd.GetString("FK_メイン"), "'", ",", "")
                    ' Leaving the scan here also skips MoveNext. The next row's iteration starts
                    ' over with a fresh query.
                    Exit Do
                End If

                cmd.MoveNext()
            Loop
        Next

        '公費負担額調整
        Dim ls調整 As List(Of c医療_請求_公費負担額調整DBデータ) = c医療_請求_公費調整額Collector.createList公費負担額調整FromDB(_sql.Text("FK_メイン", False, False))
        ' Each row's flag becomes True when at least one adjustment row has the same FK_利用者 and
        ' is公費負担額設定有り. Rows that had no matched monthly record contributed no FK_メイン, so they
        ' normally end up False.
        For Each li2 As cデータ_請求手順_利用者別 In i請求手順_利用者別リスト
            li2.医療_公費負担額調整_有り = (Aggregate adj In ls調整
                                      Where adj.FK_利用者 = li2.FK_利用者 And adj.is公費負担額設定有り
                                      Into Count()) > 0
        Next

        ' Second check for rows that are still error-free: the medical monthly detail table must
        ' hold at least one row whose FK_メイン starts with the user key, an underscore, the yyyymm
        ' integer and another underscore. For user key K and month integer M the pattern is
        ' 'K_M_%'. With no such rows, the row goes back to エラー_実績データ_なし.
        For Each li In i請求手順_利用者別リスト

            With li
                If li.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    条件 = String.Format("[FK_メイン] Like '{0}_%'", li.FK_利用者 & "_" & d日付関係.西暦YM_Int(i対象年月))
                    cmd.GetRs_SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績), 条件, "")
                    If cmd.EOF = True Then
                        li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし
                    Else
                        ' For months from the threshold on, the rows are scanned until one 療養費区分
                        ' holds 精神 together with Ⅰ or Ⅲ. The flag is then set and the scan ends,
                        ' so one matching row is enough.
                        If d日付関係.西暦YM_Int(i対象年月) >= 202004 Then
                            '精神療養費Ⅰ・Ⅲの有無をチェック
                            Dim hasⅠorⅢ As Boolean = False
                            Do Until cmd.EOF
                                Dim 療養費区分 As String = cmd.GetString("療養費区分")
                                If InStr(療養費区分, "精神") > 0 Then
                                    ' InStr returns 0 when the character is missing. Example: a
                                    ' 療養費区分 containing both 精神 and Ⅲ passes, while one with 精神 but
                                    ' neither numeral does not.
                                    If InStr(療養費区分, "Ⅰ") > 0 OrElse InStr(療養費区分, "Ⅲ") > 0 Then
                                        li.医療_精神療養費ⅠまたはⅢ = True
                                        Exit Do
                                    End If
                                End If
                                cmd.MoveNext()
                            Loop
                        End If
                    End If
                End If
            End With
        Next

        ' Final pass: a row still at エラー_実績データ_なし is restored to エラー_なし only on the 利用者請求 tab,
        ' with either edition authenticated, and when the residence-usage cache has a matching
        ' key. Then every row that still has an error is deselected.
        For Each li In i請求手順_利用者別リスト
            With li
                If li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                    If MinorNo = en.タブシート_番号.請求_利用者請求 Then
                        If fc.Is高齢者住宅版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                            ' The cache key is FK_利用者, an underscore, the 西暦YMD string of the
                            ' target month without its last two characters, and "*". Set請求エラー情報
                            ' builds the same key as _index.
                            If cデータ_居住利用.CashList_居住利用一覧用リスト IsNot Nothing AndAlso cデータ_居住利用.CashList_居住利用一覧用リスト.IsExist(.FK_利用者 & "_" & Mid(d日付関係.西暦YMD(i対象年月), 1, Len(d日付関係.西暦YMD(i対象年月)) - 2) & "*") Then
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                            End If
                        End If
                    End If
                End If
                ' This is the only place the pass touches Is選択済み. Error-free rows keep whatever
                ' selection they had before.
                If .エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then
                    .Is選択済み = False
                End If
            End With
        Next


    End Sub

    ''' <summary>
    ''' Clears only the selection flag. Unlike SelectClear利用者, it leaves the form flags untouched.
    ''' </summary>
    Public Shared Sub SelectClear利用者_医療(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別))
        For Each li As cデータ_請求手順_利用者別 In i利用者リスト
            With li
                .Is選択済み = False
            End With
        Next
    End Sub

#Region "新ソース"

    ''' <summary>
    ''' Returns the aDebug summary line.
    ''' </summary>
    Public Function ToString() As String
        Dim _ret As String = ""

        Return aDebug
    End Function

    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#Region "Public Memberics"

    ''' <summary>サービス中止日付</summary>
    ''' <remarks></remarks>
    Public Property サービス中止日付() As Date
        Get
            Return mサービス中止日付
        End Get
        Set(ByVal Value As Date)
            mサービス中止日付 = Value
        End Set
    End Property
    Private mサービス中止日付 As Date

    ''' <summary>サービス中止理由</summary>
    ''' <remarks></remarks>
    Public Property サービス中止理由() As String
        Get
            Return mサービス中止理由
        End Get
        Set(value As String)
            mサービス中止理由 = value
        End Set
    End Property
    Private mサービス中止理由 As String


    ''' <summary>
    ''' Builds a one-line summary: 作成番号 as two digits, the name, the user key in parentheses, the
    ''' error enum name, then the insurer and insured numbers joined by an underscore with the 様式１１
    ''' text placed right after them, and finally the two form booleans as True or False. Example:
    ''' 作成番号 3 prints as "03".
    ''' </summary>
    Public ReadOnly Property aDebug() As String
        Get
            Dim _ret As String
            _ret = Format(作成番号, "00") & " " _
                & 氏名 _
                & "(" & FK_利用者 & ") " _
                & エラー要因.ToString & " " & 保険者番号 & "_" & 被保険者番号 & 請求区分_様式１１_タイプ _
                & " 様式第七：" & 請求区分_様式７_区分 & " 様式第二：" & 請求区分_様式２_区分
            Return _ret
        End Get
    End Property

#End Region

#Region "計算用データ"

    ''' <summary>
    ''' Set by Set請求エラー情報 from the monthly record and settled during its resolution pass.
    ''' Select利用者一括 reads it to turn off 様式11 and 様式7.
    ''' </summary>
    Public Property _ターミナルケアのみ算定 As Boolean
    ''' <summary>
    ''' Set when 居宅介護支援_ターミナルケア加算 is non-empty. Off the 利用者請求 tab it lets a row with no records stay
    ''' billable.
    ''' </summary>
    Public Property _ターミナルケアマネジメント加算のみ算定 As Boolean
    ''' <summary>
    ''' Set by Set請求エラー情報 when the user's month shows schedules from other offices only. Select利用者一括
    ''' then turns off 様式2.
    ''' </summary>
    Public Property _他事業所のみのスケジュールのため提供費なし As Boolean

    ''' <summary>担当者() 予防給付かどうか</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Is予防() As Boolean
        Get
            Return mIs予防
        End Get
        Set(ByVal Value As Boolean)
            mIs予防 = Value
        End Set
    End Property
    Private mIs予防 As Boolean
    ''' <summary>対象者() 他事業所のプラン/スケジュールだけ持っている利用者かどうかの区別</summary>
    Public Property Is他事業所() As Boolean
        Get
            Return mIs他事業所
        End Get
        Set(ByVal Value As Boolean)
            mIs他事業所 = Value
        End Set
    End Property
    Private mIs他事業所 As Boolean

    ''' <summary>
    ''' When True, Select利用者一括 forces 様式11 to 様式1_なし, whatever the permissions are.
    ''' </summary>
    Public Property Is少規模多機能で月途中で居宅支援事業者() As Boolean
        Get
            Return mIs少規模多機能で月途中で居宅支援事業者
        End Get
        Set(value As Boolean)
            mIs少規模多機能で月途中で居宅支援事業者 = value
        End Set
    End Property
    Private mIs少規模多機能で月途中で居宅支援事業者 As Boolean


    Public Property _p申請区分() As String

    ''' <summary>請求選択が選択されているかどうか 。
    ''' 自動選択は「利用者マスタ.利用終了日が対象年月より未来日のもの」としているが、その他にも「実績データ_なし」等のエラーで選択されないものがある。また、選択するためのＵＩ（チェックボックス）が、利用終了月でなくても利用者にとっては著しく状態が変わるためCheckBoxは選択されているように見える。これを抑制するため根本Boolean項目を設けた。</summary>
    ''' <remarks></remarks>
    Public Property Is選択済み() As Boolean

        Get
            ' Kept apart from the form flags. Get選択済み_利用者リスト filters on this value only.
            Return mIs選択済み
        End Get
        Set(ByVal Value As Boolean)
            mIs選択済み = Value
        End Set
    End Property
    Private mIs選択済み As Boolean

    ''' <summary>
    ''' Passes Nothing as the key list, so every error-free row qualifies.
    ''' </summary>
    Public Shared Sub SelectAll利用者(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別),
                                       ByVal is請求_給付管理権限あり As Boolean,
                                       ByVal is請求_計画費権限あり As Boolean,
                                       ByVal is請求_提供費権限あり As Boolean)

        Select利用者一括(i利用者リスト, is請求_給付管理権限あり, is請求_計画費権限あり, is請求_提供費権限あり, Nothing)

    End Sub

    ''' <summary>
    ''' For each error-free row the flags are derived as follows. Example: a row that is not 他事業所,
    ''' with 給付管理 allowed, 計画費 not allowed, 提供費 allowed and no special flags, gets 様式11 新規, 様式7
    ''' False and 様式2 True. With _ターミナルケアのみ算定 it gets 様式11 なし and 様式7 False, and 様式2 still follows
    ''' the 提供費 permission.
    ''' </summary>
    Public Shared Sub Select利用者一括(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別),
                                       ByVal is請求_給付管理権限あり As Boolean,
                                       ByVal is請求_計画費権限あり As Boolean,
                                       ByVal is請求_提供費権限あり As Boolean,
                                       iFKs As IList(Of String))

        For Each li As cデータ_請求手順_利用者別 In i利用者リスト
            With li
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    ' When a key list is given, rows missing from it are skipped completely and
                    ' keep both their selection and their form flags.
                    If iFKs IsNot Nothing AndAlso iFKs.Contains(.FK_利用者) = False Then
                        Continue For
                    End If
                    .Is選択済み = True
                    ' A row with only other-office plans never gets 様式7 or 様式11, whatever the
                    ' permissions are.
                    If (.Is他事業所 = True) Then
                        .請求区分_様式７_区分 = False
                        .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.様式1_なし
                    Else
                        If is請求_給付管理権限あり = True Then
                            .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.様式1_新規
                        Else
                            .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.様式1_なし
                        End If
                        If is請求_計画費権限あり = True Then
                            .請求区分_様式７_区分 = True
                        Else
                            .請求区分_様式７_区分 = False
                        End If
                    End If
                    .請求区分_様式２_区分 = is請求_提供費権限あり
                    ' Because of the ElseIf, the terminal-care-only adjustments are skipped for a
                    ' row already flagged as having other-office schedules only.
                    If ._他事業所のみのスケジュールのため提供費なし Then
                        .請求区分_様式２_区分 = False
                    ElseIf ._ターミナルケアのみ算定 Then
                        .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.様式1_なし
                        .請求区分_様式７_区分 = False
                    End If
                    ' Applied last, so it overrides a 新規 that came from the permission.
                    If .Is少規模多機能で月途中で居宅支援事業者 Then
                        .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.様式1_なし
                    End If

                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Resets the selection and every form flag, so 様式11 reads back as 様式1_なし.
    ''' </summary>
    Public Shared Sub SelectClear利用者(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別))
        For Each li As cデータ_請求手順_利用者別 In i利用者リスト
            With li
                .Is選択済み = False
                .請求区分_様式２_区分 = False
                .請求区分_様式７_区分 = False
                .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.様式1_なし
            End With
        Next
    End Sub
    ''' <summary>
    ''' Changes only the first row with a matching FK_利用者 and does not check エラー_要因. Returns Nothing
    ''' when no row matches.
    ''' </summary>
    Public Shared Function Select利用者(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別), ByVal iFK_利用者 As String, ByVal isSelected As Boolean) As cデータ_請求手順_利用者別
        For Each c As cデータ_請求手順_利用者別 In i利用者リスト
            If iFK_利用者 = c.FK_利用者 Then
                c.Is選択済み = isSelected
                Return c
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns a new list holding the same row objects, in their original order.
    ''' </summary>
    Public Shared Function Get選択済み_利用者リスト(ByVal i利用者リスト As List(Of cデータ_請求手順_利用者別)) As List(Of cデータ_請求手順_利用者別)
        Dim li_選択済み_利用者リスト As New List(Of cデータ_請求手順_利用者別)
        For Each li As cデータ_請求手順_利用者別 In i利用者リスト
            If li.Is選択済み Then
                li_選択済み_利用者リスト.Add(li)
            End If
        Next
        Return li_選択済み_利用者リスト
    End Function

#End Region


    ''' <summary>
    ''' Care-insurance error pass. Rows are marked as missing, then one query on T_実績管理_月単位情報
    ''' restores matched rows and reads their terminal-care fields. Next, a scan of the month's
    ''' schedule records fills two user sets. Finally each row's error and flags are resolved by
    ''' screen context, and rows still in error are deselected.
    ''' </summary>
    Public Shared Sub Set請求エラー情報(ByVal i対象年月 As Date, ByRef i請求手順_利用者別リスト As List(Of cデータ_請求手順_利用者別))
        Dim cmd As FCLib.cAdo = fc.AdoObj_Seq
        Dim 条件 As String = ""


        '利用者_FK_List　エラー要因を設定するために取得
        Dim li As cデータ_請求手順_利用者別
        Dim flt_RecNo As New FCLib.cSqlString
        For Each li In i請求手順_利用者別リスト
            If li.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし '一旦エラーにする。'
                flt_RecNo.Add(li.FK_利用者, "'", ",", "")
            End If
        Next
        '月別ループ：
        条件 = String.Format("[実績_対象年月] = '{0}' {1}", d日付関係.西暦YM_Int(i対象年月), flt_RecNo.Text("FK_利用者", True, False))

        'ここでＤＢから　状態が確定である一覧を取得。
        '請求時点で提供票0、実績データ0の場合でも内部データが立っている場合は請求する
        cmd.GetRs_SelectAll("T_実績管理_月単位情報", 条件, "")
        Dim _fk As String
        ' Unlike the medical pass, one result set is scanned a single time. Each record is matched
        ' to the first row with the same FK_利用者.
        Do Until cmd.EOF
            _fk = cmd.GetString("FK_利用者")
            For Each li In i請求手順_利用者別リスト
                If _fk = li.FK_利用者 Then
                    With cmd
                        'ここから必要な情報は別にバインドしていく。

                        If cTMS_請求計算.IsTMS_アップロード用の請求計算中() = True Then
                            'ここを通るのはTMS請求計算のとき。
                        Else
                            ' During the TMS upload calculation the state and 請求外フラグ checks are
                            ' skipped, so any matched row goes on to the promotion step below.
                            If cmd.GetString("実績_状態") <> "確定" Then
                                li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績が暫定
                            ElseIf cmd.GetBoolean("請求外フラグ") = True Then
                                li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績が請求対象外
                            End If
                        End If
                        ' Only a row still holding the placeholder gets here. Its terminal flags
                        ' are read from this record, and then it is promoted to エラー_なし.
                        If li.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                            Dim エラーチェックsc_事業所 As String _
                                = cmd.GetString("ターミナルケア算定_FK_事業所")
                            If "" <> エラーチェックsc_事業所 Then
                                ' The row counts as terminal-care-only when the record's office
                                ' key equals the own-office key stored under any one of the three
                                ' service-kind entries checked here.
                                If エラーチェックsc_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(13) _
                                    OrElse エラーチェックsc_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(76) Then
                                    li._ターミナルケアのみ算定 = True
                                ElseIf エラーチェックsc_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(77) Then
                                    li._ターミナルケアのみ算定 = True
                                End If
                            End If
                            If Not String.IsNullOrEmpty(cmd.GetString("居宅介護支援_ターミナルケア加算")) Then
                                li._ターミナルケアマネジメント加算のみ算定 = True
                            End If
                            li.エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                        End If
                    End With

                    Exit For
                End If
            Next
            cmd.MoveNext()
        Loop

        ' Both dictionaries are used as sets of user keys. 提供票ありDic holds users with a row from
        ' their own office, or with a medical detail row. The other set holds users with a row
        ' from any other office. One user can be in both.
        Dim 提供票ありDic As New Dictionary(Of String, String)
        Dim 他事業所のみのスケジュールのため提供費なしDic As New Dictionary(Of String, String)
        ' If anything in this block throws, both sets are emptied, and the resolution below sees
        ' no user in either set.
        Try
            Dim cSql月 As New FCLib.cSqlString
            For Each li In i請求手順_利用者別リスト

                If li.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    cSql月.Add(li.FK_利用者, True, "'", ",", "")
                End If
            Next
            If cSql月.IsEmpty = False Then
                '実績データ取得では、サービス種別が再築予防のものは除外している。
                Dim sc自社_is予防AND = "And SubString([対象_サービス種類], 1, 2) <> '99'"
                If cTMS_請求計算.IsTMS_アップロード用の請求計算中() = True Then
                    sc自社_is予防AND = ""
                End If

                ' On the 利用者請求 tab the filter is rebuilt as an OR of pairs, each joining a
                ' service-kind prefix with its own-office key, for every cached office with a
                ' non-empty key. Example: kinds A and B with offices X and Y give " And ((...='A'
                ' And [FK_サービス事業所]='X') Or (...='B' And [FK_サービス事業所]='Y'))". With no pairs, no
                ' filter is added.
                If MinorNo = en.タブシート_番号.請求_利用者請求 Then
                    sc自社_is予防AND = ""
                    '自社事業所でサービス提供を行っている場合を取得
                    '再築では一旦同じスケジュールの自社、他社(FK_利用者は一緒)を請求する。
                    For Each li_jigyo As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                        Dim li_key_サービス種類 As String = li_jigyo.Key
                        If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(li_key_サービス種類) Then
                            If sc自社_is予防AND <> "" Then
                                sc自社_is予防AND &= " Or "
                            End If
                            sc自社_is予防AND &= String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' And [FK_サービス事業所] = '{1}')", li_key_サービス種類, mCashManager.認証適用後のサービス種類別自社FK_事業所List(li_key_サービス種類))
                        End If

                    Next
                    If sc自社_is予防AND <> "" Then
                        sc自社_is予防AND = " And (" & sc自社_is予防AND & ")"
                    End If
                End If

                ' Reads the distinct user, office and service-kind triples for rows that are not
                ' deleted and start between the first of the month and the month end. The
                ' service-kind filter and the list of error-free users narrow the result.
                For Each cd As cAdo In New FCLib.SelectSQL(String.Format("Select Distinct [FK_利用者],[FK_サービス事業所],[対象_サービス種類] From [{0}] " _
                    & "Where [レコード削除情報] Is NULL And ([サービス開始日時] Between '{1}' And '{2}') {3} {4} Group By [FK_利用者],[FK_サービス事業所],[対象_サービス種類]",
                                                                    "T_実績管理_居宅_月間", i対象年月, d日付関係.月末_最終時間(i対象年月),
                                                                    sc自社_is予防AND,
                                                                    cSql月.Text("FK_利用者", True, False)), cmd)
                    Dim mfk_利用者 As String = cd.GetString("FK_利用者")
                    Dim mfk_サービス事業所 As String = cd.GetString("FK_サービス事業所")
                    Dim mサービス種類 As String = Mid(cd.GetString("対象_サービス種類"), 1, 2)
                    ' True exactly when the office key is non-empty and equals the own-office key
                    ' for the row's two-character service kind.
                    Dim m同種類で事業所運営数複数のもの As Boolean = (If("" <> mfk_サービス事業所 AndAlso mfk_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(mサービス種類), True, False))
                    If "" <> mfk_利用者 Then
                        If m同種類で事業所運営数複数のもの Then
                            If 提供票ありDic.TryGetValue(mfk_利用者, Nothing) = False Then
                                提供票ありDic.Add(mfk_利用者, mfk_利用者)
                            End If
                        End If
                    End If
                    ' Every row that fails the own-office test, including one with an empty office
                    ' key, puts the user in the other-office set.
                    If "" <> mfk_利用者 AndAlso m同種類で事業所運営数複数のもの = False Then
                        If 他事業所のみのスケジュールのため提供費なしDic.TryGetValue(mfk_利用者, Nothing) = False Then
                            他事業所のみのスケジュールのため提供費なしDic.Add(mfk_利用者, mfk_利用者)
                        End If
                    End If
                Next cd

                ' On the 利用者請求 tab or during the TMS calculation, any user with a medical detail
                ' row in the month also counts as having a 提供票.
                If MinorNo = en.タブシート_番号.請求_利用者請求 OrElse cTMS_請求計算.IsTMS_アップロード用の請求計算中() Then
                    For Each cd As cAdo In New FCLib.SelectSQL(String.Format("Select Distinct [FK_利用者] From [{0}] " _
                    & "Where [レコード削除情報] Is NULL And ([サービス開始日時] Between '{1}' And '{2}') {3}",
                                                                    c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績), i対象年月, d日付関係.月末_最終時間(i対象年月),
                                                                    cSql月.Text("FK_利用者", True, False)), cmd)
                        Dim mfk_利用者医療 As String = cd.GetString("FK_利用者")
                        If "" <> mfk_利用者医療 Then
                            If 提供票ありDic.TryGetValue(mfk_利用者医療, Nothing) = False Then
                                提供票ありDic.Add(mfk_利用者医療, mfk_利用者医療)
                            End If
                        End If
                    Next cd
                End If
            End If
        Catch ex As Exception
            提供票ありDic.Clear()
            他事業所のみのスケジュールのため提供費なしDic.Clear()
        End Try
        ' The last two characters of the 西暦YMD string are replaced with "*" to form a per-month
        ' pattern for the residence cache.
        Dim _index As String = d日付関係.西暦YMD(i対象年月)
        _index = Mid(_index, 1, Len(_index) - 2) & "*"
        For Each con As cデータ_請求手順_利用者別 In i請求手順_利用者別リスト
            With con
                ' A row still at the placeholder is rescued by the residence cache only on the
                ' 利用者請求 tab or during the TMS calculation.
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                    '居住系の場合・・・

                    If MinorNo = en.タブシート_番号.請求_利用者請求 OrElse cTMS_請求計算.IsTMS_アップロード用の請求計算中() Then
                        'TMS請求計算のときはすべて。
                        If cデータ_居住利用.CashList_居住利用一覧用リスト IsNot Nothing AndAlso cデータ_居住利用.CashList_居住利用一覧用リスト.IsExist(.FK_利用者 & "_" & _index) Then
                            .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                        End If
                    End If

                ElseIf .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then

                    ' A user with their own-office service loses the terminal-care-only status.
                    ' The other cases are decided by context: the residence cache on the 利用者請求
                    ' tab, the other-office set with the residence fallback under TMS, and the
                    ' other-office set with the 予防 and edition checks elsewhere.
                    If 提供票ありDic.TryGetValue(.FK_利用者, Nothing) Then
                        ._ターミナルケアのみ算定 = False
                    Else
                        If MinorNo = en.タブシート_番号.請求_利用者請求 Then
                            If cデータ_居住利用.CashList_居住利用一覧用リスト IsNot Nothing AndAlso cデータ_居住利用.CashList_居住利用一覧用リスト.IsExist(.FK_利用者 & "_" & _index) Then
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                            Else
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし
                            End If
                        ElseIf cTMS_請求計算.IsTMS_アップロード用の請求計算中() Then
                            If 他事業所のみのスケジュールのため提供費なしDic.TryGetValue(.FK_利用者, Nothing) = False Then
                                If cデータ_居住利用.CashList_居住利用一覧用リスト IsNot Nothing AndAlso cデータ_居住利用.CashList_居住利用一覧用リスト.IsExist(.FK_利用者 & "_" & _index) Then
                                    .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                                Else
                                    .エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし
                                End If
                            Else
                                ' In these branches the terminal-care-only flag is used up in
                                ' place of setting the other-office-only flag. The row stays
                                ' error-free either way.
                                If ._ターミナルケアのみ算定 Then
                                    ._ターミナルケアのみ算定 = False
                                Else
                                    ._他事業所のみのスケジュールのため提供費なし = True
                                End If
                            End If
                        Else
                            If 他事業所のみのスケジュールのため提供費なしDic.TryGetValue(.FK_利用者, Nothing) = False Then
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし
                            Else
                                If MinorNo = en.タブシート_番号.請求_国保連_データ出力 _
                                   AndAlso .Is予防 Then
                                    If fc.Is小規模多機能版_認証済み Then
                                        ._他事業所のみのスケジュールのため提供費なし = True
                                    Else
                                        .エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし
                                    End If
                                Else
                                    If ._ターミナルケアのみ算定 Then
                                        ._ターミナルケアのみ算定 = False
                                    Else
                                        ._他事業所のみのスケジュールのため提供費なし = True
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' A terminal-care-only flag that survived this far forces エラー_なし. Example: off
                    ' the 利用者請求 tab and outside TMS, a user in neither set is first marked
                    ' エラー_実績データ_なし and then restored here.
                    If ._ターミナルケアのみ算定 Then
                        .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                    ' A management-addition-only row marked as missing is restored off the 利用者請求
                    ' tab and keeps its flag. An error-free row has the flag cleared. On the 利用者請求
                    ' tab a missing row keeps both the flag and the error.
                    ElseIf ._ターミナルケアマネジメント加算のみ算定 Then
                        If .エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                            If MinorNo <> en.タブシート_番号.請求_利用者請求 Then
                                '居宅介護支援事業者だけ請求対象
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                            End If
                        Else
                            ._ターミナルケアマネジメント加算のみ算定 = False
                        End If
                    End If
                End If

                ' The only deselection in this pass. Error-free rows keep their selection as it
                ' was.
                If .エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then
                    .Is選択済み = False
                End If

            End With
        Next
    End Sub


    ''' <summary>利用者状態() 様式１１の提出タイプ</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>介護給付費関係　：　おもに請求()で設定。　転記の主役</remarks>
    Public Property 様式11_タイプ() As FCLib.en.請求_利用者JOB_様式11
        Get
            '　１１　介護給付費・地域密着型介護給付費介護予防給付費明細書作成状況一覧表
            Select Case 請求区分_様式１１_タイプ
                Case "新規"
                    Return FCLib.en.請求_利用者JOB_様式11.様式1_新規
                Case "修正"
                    Return FCLib.en.請求_利用者JOB_様式11.様式1_修正
                Case "取消"
                    Return FCLib.en.請求_利用者JOB_様式11.様式1_取消
                ' Any other stored text, such as "なし", an empty string or Nothing, reads back as
                ' 様式1_なし.
                Case Else
                    Return FCLib.en.請求_利用者JOB_様式11.様式1_なし
            End Select
        End Get
        Set(ByVal Value As FCLib.en.請求_利用者JOB_様式11)
            ' Each of the four enum values writes its own label. Example: setting 様式1_修正 stores
            ' "修正", which the getter maps back to 様式1_修正. A value outside the four leaves the
            ' field unchanged.
            If Value = FCLib.en.請求_利用者JOB_様式11.様式1_新規 Then
                請求区分_様式１１_タイプ = "新規"
            End If
            If Value = FCLib.en.請求_利用者JOB_様式11.様式1_修正 Then
                請求区分_様式１１_タイプ = "修正"
            End If
            If Value = FCLib.en.請求_利用者JOB_様式11.様式1_取消 Then
                請求区分_様式１１_タイプ = "取消"
            End If
            If Value = FCLib.en.請求_利用者JOB_様式11.様式1_なし Then
                請求区分_様式１１_タイプ = "なし"
            End If
        End Set
    End Property
    ''' <summary>
    ''' Another name for 請求区分_様式７_区分, so writing it changes the schema field and the aDebug output.
    ''' </summary>
    Public Property Is様式7() As Boolean
        Get
            Return 請求区分_様式７_区分
        End Get
        Set(ByVal Value As Boolean)
            請求区分_様式７_区分 = Value
        End Set
    End Property
    ''' <summary>
    ''' Another name for 請求区分_様式２_区分, which Select利用者一括 sets from the 提供費 permission.
    ''' </summary>
    Public Property Is様式2_3() As Boolean
        Get
            Return 請求区分_様式２_区分
        End Get
        Set(ByVal Value As Boolean)
            請求区分_様式２_区分 = Value
        End Set
    End Property

    ''' <summary>エラー　：　エラーの詳細1[空白] 実績エラー　2[必要項目がかけている]</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property エラー要因() As en.請求_利用者JOB_定義
        Get
            ' Every selection helper compares this value with エラー_なし. Both error passes use
            ' エラー_実績データ_なし as a temporary marker until a record is found.
            Return mエラー要因
        End Get
        Set(ByVal Value As en.請求_利用者JOB_定義)
            mエラー要因 = Value
        End Set
    End Property
    Private mエラー要因 As en.請求_利用者JOB_定義

    ''' <summary>
    ''' Written only by Set請求エラー情報_医療, with the checker's text for incomplete required items.
    ''' </summary>
    Public Property ErrMsg() As String
        Get
            Return mErrMsg
        End Get
        Set(ByVal Value As String)
            mErrMsg = Value
        End Set
    End Property
    Private mErrMsg As String

    Public Property YomiIndex() As Integer
        Get
            Return mYomiIndex
        End Get
        Set(ByVal Value As Integer)
            mYomiIndex = Value
        End Set
    End Property
    Private mYomiIndex As Integer


#End Region

    ''' <summary>
    ''' Builds the row with no item list for the table T_請求管理_請求手順_利用者別.
    ''' </summary>
    Sub New()
        Me.New(Nothing, "T_請求管理_請求手順_利用者別")
    End Sub

    ''' <summary>
    ''' The base constructor runs first. Then the core schema names are passed to ModifyList,
    ''' followed by the medical names through Welnolio_New.
    ''' </summary>
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("作成番号")
        ModifyList("FK_利用者")
        ModifyList("氏名")
        ModifyList("氏名_フリガナ")
        ModifyList("保険者番号")
        ModifyList("被保険者番号")
        ModifyList("要介護度")
        ModifyList("請求区分_様式１１_タイプ")
        ModifyList("請求区分_様式７_区分")
        ModifyList("請求区分_様式２_区分")
        Me.Welnolio_New()

    End Sub


#Region "スキーマ"
    ''' <summary>作成番号()</summary>
    ''' <remarks></remarks>
    Public 作成番号 As Integer
    ''' <summary>FK_利用者()</summary>
    ''' <remarks></remarks>
    Public FK_利用者 As String
    ''' <summary>[宛名_氏名]</summary>
    ''' <remarks></remarks>
    Public 氏名 As String
    ''' <summary>[宛名_フリガナ]()</summary>
    ''' <remarks></remarks>
    Public 氏名_フリガナ As String
    ''' <summary>[保険者_番号]() </summary>
    ''' <remarks></remarks>
    Public 保険者番号 As String
    ''' <summary>[被保険者_番号]() </summary>
    ''' <remarks></remarks>
    Public 被保険者番号 As String
    ''' <summary>利用者基本情報　要介護状態区分等() </summary>
    ''' <remarks></remarks>
    Public 要介護度 As String
    ''' <summary>[請求区分_様式１１_タイプ]() 様式１１の提出タイプ 中身は新規　修正　取消か　未入力</summary>
    ''' <remarks></remarks>
    Public 請求区分_様式１１_タイプ As String
    ''' <summary>[請求区分_様式７_区分]() 様式７の提出するかどうか</summary>
    Public 請求区分_様式７_区分 As Boolean
    ''' <summary>[請求区分_様式２_区分]() 様式２の提出ための区分　3のみ可能性をもつ</summary>
    Public 請求区分_様式２_区分 As Boolean
#End Region

    ''' <summary>
    ''' True when the month claims 精神科訪問看護基本療養費（Ⅰ）or（Ⅲ） but 特記事項10 (GAF) is not set, so
    ''' 様式第四 would lack the GAF entry.
    ''' </summary>
    Public Function Is未設定__GAFトレースID() As Boolean
        ' Example: when 精神 Ⅰ or Ⅲ is found and the GAF flag is False, the result is True. For
        ' months before the threshold neither flag is set, so the result is False.
        Return 医療_精神療養費ⅠまたはⅢ AndAlso Not 医療_特記事項10_GAF設定済み
    End Function
End Class
