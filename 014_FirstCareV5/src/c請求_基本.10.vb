' Classification properties for a billing row that decide deductions, month-unit billing, terminal
' care and special-address eligibility, and that resolve off-insurance office and service-type
' mappings. Most checks pair the integer service type with substring searches in the service name,
' and some also test the runtime subclass. Is請求_月単位_サービス relies on IsA1A2_月単位 and IsA5A6_月単位,
' which for A2 and A6 read the name from the insurance master by service code. Numeric flag fields
' stored as strings are decoded by threshold or exact value, and the default indexed property
' edits a per-day character string in place.
Imports System.Text.RegularExpressions
Imports FCLib.fc

Partial Public Class c請求_基本

    ReadOnly Property Is訪問看護特別指示減算() As Boolean
        Get
            ' True when either the subclass-specific service kind equals the deduction kind or the
            ' service name contains the deduction text, whatever the service type.
            Dim Result As Boolean = False

            '包括支援の場合
            If 77 = intサービス種類 Then
                ' The TypeOf guard keeps the cast from failing; a type-77 row of another subclass
                ' falls through to the name check only.
                If TypeOf Me Is c月間スケジュール77_複合型サービス Then
                    Result = CType(Me, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算
                End If
            End If
            'サービス種類=13の場合(訪看4)
            If 13 = intサービス種類 Then
                If TypeOf Me Is c月間スケジュール13_訪問看護_定期巡回 Then
                    Result = CType(Me, c月間スケジュール13_訪問看護_定期巡回).介護保険情報_13訪問看護_定期巡回._t訪問看護_サービス種別 = en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算
                End If
            End If
            Dim 訪問看護特別指示減算事業所 As Boolean = 0 < InStr(サービス名称, "訪問看護特別指示減算")
            If 訪問看護特別指示減算事業所 OrElse Result Then
                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as the special-instruction check, but only type 77 has a kind check; every
    ''' other type relies on the name alone.
    ''' </summary>
    ReadOnly Property Is医療訪問看護減算日割() As Boolean
        Get
            Dim Result As Boolean = False

            If 77 = intサービス種類 Then
                If TypeOf Me Is c月間スケジュール77_複合型サービス Then
                    Result = CType(Me, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割
                End If
            End If

            ' Both substrings must appear, in any order, so a name with only 医療訪問看護減算 does not
            ' qualify.
            Dim 医療訪問看護減算日割名称 = 0 < InStr(サービス名称, "医療訪問看護減算") AndAlso 0 < InStr(サービス名称, "日割")

            If 医療訪問看護減算日割名称 OrElse Result Then
                Return True
            End If
            Return False

        End Get
    End Property

    ''' <summary>
    ''' Runs type-specific exclusions first, then a list of month-unit service types, then a 総合事業
    ''' master check. Anything not accepted by one of these returns False.
    ''' </summary>
    ReadOnly Property Is請求_月単位_サービス() As Boolean
        Get

            Select Case intサービス種類
                Case 76 '小規模多機能
                    '除外
                    If 0 < InStr(サービス名称, "通所利用減算") Then Return False
                    If 0 < InStr(サービス名称, "退院時共同指導加算") Then Return False

                    ' Only the daily-prorated same-building deduction is excluded; a non-prorated
                    ' one continues to the month-unit list below.
                    If 0 < InStr(サービス名称, "同一建物減算") AndAlso
                       0 < InStr(サービス名称, "日割") Then Return False

            End Select
            Select Case intサービス種類
                Case 77 '複合型サービス(小規模多機能+訪問看護)
                    '包括支援の場合
                    If 0 < InStr(サービス名称, "訪問看護特別指示減算") Then Return False
                    If 0 < InStr(サービス名称, "医療訪問看護減算") AndAlso
                       0 < InStr(サービス名称, "日割") Then Return False

                    If 0 < InStr(サービス名称, "退院時共同指導加算") Then Return False

            End Select
            Select Case intサービス種類
                ' Type 13 is not in the later month-unit list, so True here is the only month-unit
                ' path for it unless the 総合事業 check at the end applies.
                Case 13  '訪問看護特別指示減算:月単位
                    If 0 < InStr(サービス名称, "訪問看護特別指示減算") Then Return False

                    If 0 < InStr(サービス名称, "退院時共同指導加算") Then Return False

                    '2020.11
                    '定期巡回の月単位報酬を先頭の1行だけ集計にのこす
                    If 0 < InStr(サービス名称, "定期巡回") AndAlso
                       Is日割タイプ = False Then
                        Return True
                    End If
                    ' Additions count as month-unit only when the parent row exists and its name
                    ' contains 定期巡回; a row without a parent skips this check.
                    If Me.親データ IsNot Nothing Then
                        If 0 < InStr(Me.親データ.サービス名称, "定期巡回") Then
                            If 0 < InStr(サービス名称, "緊急時訪問看護加算") OrElse
                               0 < InStr(サービス名称, "特別管理加算") OrElse
                               0 < InStr(サービス名称, "初回加算") OrElse
                               0 < InStr(サービス名称, "提供体制加算") OrElse
                               0 < InStr(サービス名称, "特別地域") OrElse
                               0 < InStr(サービス名称, "小規模事業所加算") OrElse
                               0 < InStr(サービス名称, "中山間地域等加算") Then
                                Return True
                            End If
                        End If
                    End If
            End Select
            '入居系サービス(61,65,66,73,75)、通所リハ:月単位(71)、小規模多機能(76)、複合型サービス(77)
            '訪問通所を詳細確認(A1の「身体介護（サービスⅣ）～短時間」,A2の「身体介護（回数）・家事援助（回数）」　の場合、月単位としない)
            If intサービス種類 = 61 OrElse intサービス種類 = 65 OrElse intサービス種類 = 66 OrElse
               intサービス種類 = 73 OrElse intサービス種類 = 75 OrElse
               (intサービス種類 = 71 AndAlso (サービスコード = "1111" OrElse サービスコード = "2111")) OrElse
               intサービス種類 = 76 OrElse intサービス種類 = 77 OrElse
               IsA1A2_月単位 OrElse IsA5A6_月単位 Then
                '2020.12 日割りタイプのケースは月単位報酬ではない(日割りのスケジュールが存在するため)

                If Is日割タイプ Then
                    ' Daily-prorated rows are never month-unit, even for the listed types.
                    Return False

                End If
                ' Names containing 初期 are excluded only for these five types; 61, 65, 66 and the
                ' A1/A2/A5/A6 cases still return True.
                Select Case intサービス種類
                    Case 73, 75, 71, 77, 76
                        If 0 < InStr(サービス名称, "初期") Then Return False
                End Select
                Return True
            End If


            '総合事業
            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                ' Requires exactly one master row whose 算定単位 equals 日割月額料金; an empty result or two
                ' or more rows give False.
                Dim lst = get該当サービスコードマスタ() '条件の単位で取得していない
                If (lst IsNot Nothing) AndAlso
                   (lst.Count = 1) AndAlso
                   (ToInt(lst(0).算定単位) = en.スケジュール_算定単位.日割月額料金) Then

                    Return True

                End If

            End If
            Return False

        End Get
    End Property
    ''' <summary>
    ''' For A1 or A2 rows, a name matching any of the four patterns or containing 回数 is counted per
    ''' visit. Any other name is month-unit. For example, a name containing サービスⅤ returns False even
    ''' if it also lacks 回数.
    ''' </summary>
    Private ReadOnly Property IsA1A2_月単位() As Boolean
        Get
            If Mid(サービス種類, 1, 2) = "A1" OrElse Mid(サービス種類, 1, 2) = "A2" Then
                Dim 名称 As String = サービス名称
                If Mid(サービス種類, 1, 2) = "A2" Then 名称 = getサービス名称Fromサービスコード() '訪問通所の時はサービス名の確認方法が特殊のため
#Region " 月単位化 "
                ' The alternation matches any of the four substrings anywhere in the name.
                If Regex.IsMatch(名称, "サービスⅣ|サービスⅤ|サービスⅥ|短時間") Then
                    Return False '単位の場合以外で分岐
                Else
                    '単位の時は「単位」の名称はない、回数を含む名称の場合、単位ではなく回数に所属
                    If InStr(名称, "回数") > 0 Then
                        Return False  '回数集計に所属の場合【月ごとのサービス回数集計】
                    Else
                        Return True  '月単位報酬
                    End If
                End If
#End Region
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' For A5 or A6 rows, names containing the nutrition screening addition or 回数 go to the count
    ''' tally, and every other name is month-unit.
    ''' </summary>
    Private ReadOnly Property IsA5A6_月単位() As Boolean
        Get
            If Mid(サービス種類, 1, 2) = "A5" OrElse Mid(サービス種類, 1, 2) = "A6" Then
                Dim 名称 As String = サービス名称
                If Mid(サービス種類, 1, 2) = "A6" Then 名称 = getサービス名称Fromサービスコード() '訪問通所の時はサービス名の確認方法が特殊のため
#Region " 栄養スクリーニング加算 "
                If InStr(名称, "栄養スクリーニング加算") > 0 Then
                    Return False  '回数集計に所属の場合【月ごとのサービス回数集計】
                End If
#End Region
#Region " 月単位化 "
                If InStr(名称, "回数") > 0 Then
                    Return False  '回数集計に所属の場合【月ごとのサービス回数集計】
                Else
                    Return True  '月単位報酬
                End If
#End Region
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the master lines for the start date and the two-character type prefix. A line matches
    ''' when the service code followed by a comma appears anywhere in it, and the first match is
    ''' used. Its third comma-separated field is returned as the name, otherwise the row's own name.
    ''' </summary>
    Private Function getサービス名称Fromサービスコード() As String
        Dim 対象行 = Ver4対応_サービスコード.Get介護保険マスタ(サービス開始_日時, Mid(サービス種類, 1, 2)).Where(Function(行) 行.Contains(サービスコード & ","))
        Dim 対象行_1つ = 対象行.FirstOrDefault()
        If 対象行_1つ IsNot Nothing Then
            Dim items = Split(対象行_1つ, ",")
            If items.Count >= 2 Then
                Return items(2)
            Else
                Return サービス名称
            End If
        Else
            Return サービス名称
        End If
    End Function
    ''' <summary>
    ''' Only types 77, 13 and 76 reach the name check; the empty Case falls out of the Select, and
    ''' every other type returns False.
    ''' </summary>
    Public ReadOnly Property Is訪問看護_ターミナルケア本体行() As Boolean
        Get
            Select Case intサービス種類
                Case 77, 13, 76 '小規模多機能(使わないけど)でも「ターミナルケア」がある
                    '小規模多機能_宿泊は別table 2009.4.2
                Case Else
                    Return False
            End Select
            If 0 < InStr(サービス名称, "ターミナルケア") Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Builds a one-line summary: office key, start and end dates, and the times only for
    ''' non-period schedules. Then come the proration days, type prefix, code and name, a kind tag
    ''' for 77/73/75, counts, units and product details for types 17 and 67.
    ''' </summary>
    Public ReadOnly Property aDebugデータ内容() As String
        Get

            Dim R = ""

            R += FK_事業所
            R += " "

            R += d日付関係.__和暦YMD_MyDate内部用(サービス開始_日時)

            If Is期間あり_スケジュール = False Then
                R += " " & d日付関係.時間HM(サービス開始_日時)
            End If
            R += "～"
            R += d日付関係.__和暦YMD_MyDate内部用(サービス終了_日時)
            If Is期間あり_スケジュール = False Then
                R += " " & d日付関係.時間HM(サービス終了_日時)
            End If
            R += " "

            If Me.Is日割タイプ Then
                ' The days are shown only when the start day is positive. The {0,2} format
                ' right-aligns to width two, so days 3 and 15 give "(日割 3日～15日) ".
                If 0 < Me.日割_サービス開始日付 Then
                    R += String.Format("(日割{0,2}日～{1,2}日) ", Me.日割_サービス開始日付, Me.日割_サービス終了日付)
                End If
            End If

            R += Mid(サービス種類, 1, 2)
            R += サービスコード
            R += "<" & サービス名称 & ">"

            Select Case intサービス種類
                Case 77, 73, 75

                    If Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                        R += "【宿泊】"
                    ElseIf Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                        R += "【通い】"
                    ElseIf Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                        R += "【介護】"
                    ElseIf Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                        R += "【看護】"
                    ElseIf Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                        R += "【看取】"
                    End If
            End Select
            R += " "

            ' Index 0 is shown as the main count and index 8 beside it under the 実 label.
            R &= 公費含む回数(0)
            R += "(実:" & 公費含む回数(8) & ")"

            R += " "
            R += "単:" & 公費含むサービス単位数_金額(0)

            If ToInt(サービス種類) = 17 OrElse ToInt(サービス種類) = 67 Then
                R += " " & 福祉用具用_商品コード
                R += " " & 福祉用具用_商品名
            End If

            Return R
        End Get
    End Property
    ''' <summary>
    ''' Read-only exposure of 更新キー under an a-prefixed name, in line with aDebugデータ内容.
    ''' </summary>
    ReadOnly Property a更新キー() As String
        Get
            Return 更新キー
        End Get
    End Property

    ''' <summary>
    ''' Only the first two characters are compared, so "7611" matches the "76" entry; any code not
    ''' listed returns False.
    ''' </summary>
    Public Shared ReadOnly Property Is住所地特例_対象サービス種類(ByVal iサービス種類 As String) As Boolean
        Get
            iサービス種類 = Mid(iサービス種類, 1, 2)
            Select Case iサービス種類
                Case "68", "69", "71", "72", "74", "73", "75", "76", "77", "78", "79",
                     "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "AF"
                    Return True
            End Select
            Return False
        End Get
    End Property
    Public ReadOnly Property is住所地特例対象サービス() As Boolean
        Get
            Return Is住所地特例_対象サービス種類(Left(サービス種類, 2))
        End Get
    End Property

    ''' <summary>
    ''' Priority is the off-insurance office name, taken only when it is off-insurance and the name
    ''' is non-empty. Next comes the satellite name, then the default office name.
    ''' </summary>
    Public ReadOnly Property 提供票や別表用_サービス種類用_事業所名() As String
        Get
            If Is保険外サービス AndAlso "" <> 保険外事業所名 Then
                Return 保険外事業所名
            ElseIf Not String.IsNullOrEmpty(サテライト用_名称) Then
                Return サテライト用_名称
            Else
                Return サービス種類用_事業所名
            End If
        End Get
    End Property
    ''' <summary>
    ''' Uses the same lookup as FK_事業所_保険外変換; when no mapped office is found, the row's own office
    ''' number is returned.
    ''' </summary>
    Public ReadOnly Property 事業所番号_保険外変換() As String
        Get
            Dim 事業所情報 As cCashJigyosyo.cサービス種類別_事業所情報 = Get保険外指定サービス種類別事業所情報(FK_事業所, サービス種類, サービス種類_保険外変換)
            If 事業所情報 IsNot Nothing Then
                Return 事業所情報.事業所番号
            Else
                Return 事業所番号
            End If
        End Get
    End Property
    Public ReadOnly Property FK_事業所_保険外変換() As String
        Get
            Dim 事業所情報 As cCashJigyosyo.cサービス種類別_事業所情報 = Get保険外指定サービス種類別事業所情報(FK_事業所, サービス種類, サービス種類_保険外変換)
            If 事業所情報 IsNot Nothing Then
                Return 事業所情報.PK_事業所
            Else
                Return FK_事業所
            End If
        End Get
    End Property
    Public ReadOnly Property Is特地加算事業所または中山間地域事業所または中山間地域利用者() As Boolean
        Get
            Return Is特別地域_事業所加算 OrElse Is中山間地域_事業所加算 OrElse Is中山間地域_利用者加算
        End Get
    End Property
    ''' <summary>
    ''' For an off-insurance row, the master is looked up by code and the start month as yyyyMM. Its
    ''' dedicated service type, cut to two characters, wins when non-empty. Otherwise the row's own
    ''' two-character prefix is used.
    ''' </summary>
    Public ReadOnly Property サービス種類_保険外変換() As String
        Get
            If Is保険外サービス Then
                Dim 保険外サービス As cデータ_登録_保険外サービスBase = get保険外サービス(保険外コード, サービス開始_日時.ToString("yyyyMM"))
                If Not String.IsNullOrEmpty(保険外サービス.保険外単独専用_サービス種類) Then
                    Return Mid(保険外サービス.保険外単独専用_サービス種類, 1, 2)
                End If
            End If
            Return Left(サービス種類, 2)
        End Get
    End Property
    ''' <summary>
    ''' Applies the preventive/総合事業-to-care conversion to the off-insurance-adjusted type, so both
    ''' mappings stack.
    ''' </summary>
    Public ReadOnly Property サービス種類_予防To介護_総合事業To介護_保険外変換() As String
        Get
            Return Get予防To居宅_サービス種類_総合事業To介護(サービス種類_保険外変換)
        End Get
    End Property
    ''' <summary>
    ''' Every integer type comparison in this class goes through this conversion of サービス種類.
    ''' </summary>
    Public ReadOnly Property intサービス種類() As Integer
        Get
            Return ToInt(サービス種類)
        End Get
    End Property
    ''' <summary>
    ''' The dedicated type replaces the row's type only when both the billing code and the dedicated
    ''' type are non-empty. A dedicated type whose value converts to 5, such as "05", is billed as
    ''' "99".
    ''' </summary>
    Public ReadOnly Property _pIntサービス種類_保険外サービス限定で利用者請求用のサービス種類() As String
        Get
            Dim 請求用サービス種類 As String = Mid(サービス種類, 1, 2)
            If Is保険外サービス Then
                Dim 保険外サービス As cデータ_登録_保険外サービスBase = get保険外サービス(保険外コード, サービス開始_日時.ToString("yyyyMM"))
                If "" <> 保険外サービス.課金コード Then
                    If "" <> 保険外サービス.保険外単独専用_サービス種類 Then
                        請求用サービス種類 = Mid(保険外サービス.保険外単独専用_サービス種類, 1, 2)
                        If 5 = ToInt(請求用サービス種類) Then 請求用サービス種類 = "99"
                    End If
                End If
            End If
            Return 請求用サービス種類
        End Get
    End Property

    ''' <summary>
    ''' Flag values of 2 or more count as applied; 0 and 1 do not.
    ''' </summary>
    Public ReadOnly Property Is介護職員処遇改善加算() As Boolean
        Get
            Return 2 <= ToInt(対象_XX_介護職員処遇改善加算)
        End Get
    End Property
    Public ReadOnly Property Is介護職員等特定処遇改善加算() As Boolean
        Get
            Return 2 <= ToInt(対象_XX_介護職員等特定処遇改善加算)
        End Get
    End Property
    ''' <summary>
    ''' The stored digit maps as follows: 1 gives なし, 2 迎えのみ, 3 送りのみ and 4 送迎; any other value,
    ''' including empty, gives 不明.
    ''' </summary>
    Public ReadOnly Property val通所_送迎減算() As en.送迎減算
        Get
            If 1 = ToInt(対象_XX_通所_送迎減算) Then
                Return en.送迎減算.なし
            ElseIf 4 = ToInt(対象_XX_通所_送迎減算) Then
                Return en.送迎減算.送迎
            ElseIf 2 = ToInt(対象_XX_通所_送迎減算) Then
                Return en.送迎減算.迎えのみ
            ElseIf 3 = ToInt(対象_XX_通所_送迎減算) Then
                Return en.送迎減算.送りのみ
            Else
                Return en.送迎減算.不明
            End If
        End Get
    End Property
    Public ReadOnly Property Is同一建物居住減算() As Boolean
        Get
            ' Both 2 and 3 mean the deduction applies; 1 and other values do not.
            Return 2 = ToInt(対象_XX_同一建物居住減算) Or 3 = ToInt(対象_XX_同一建物居住減算)
        End Get
    End Property
    Public ReadOnly Property Is中山間地域_事業所加算() As Boolean
        Get
            Return 2 = ToInt(対象_XX_中山間地域事業所)
        End Get
    End Property
    ''' <summary>
    ''' One character per day of the month, 1-based. "1" marks the day as excluded from the
    ''' mountain-area user addition, and the setter writes "^" for False. For example, with "^1^",
    ''' setting day 2 to False rebuilds the string as "^" &amp; "^" &amp; "^".
    ''' </summary>
    Default Public Property prop中山間利用者加算_対象外_日付(ByVal i日付 As Integer) As Boolean
        Get
            Return "1" = Mid(中山間利用者加算専用_対象外_日付リスト, i日付, 1)
        End Get
        Set(ByVal value As Boolean)
            Dim 前部分 As String = ""
            If 1 < i日付 Then 前部分 = Mid(中山間利用者加算専用_対象外_日付リスト, 1, i日付 - 1)
            Dim 後部分 As String = ""
            後部分 = Mid(中山間利用者加算専用_対象外_日付リスト, i日付 + 1)
            Dim 対象外 As String = "^"
            If value Then 対象外 = "1"
            中山間利用者加算専用_対象外_日付リスト = 前部分 & 対象外 & 後部分
        End Set
    End Property
    Public ReadOnly Property Is中山間地域_利用者加算() As Boolean
        Get
            Return 2 = ToInt(対象_XX_中山間地域利用者)
        End Get
    End Property
    Public ReadOnly Property Is若年性認知症利用者受入加算() As Boolean
        Get
            Return 2 = ToInt(対象_XX_若年性認知症利用者受入加算)
        End Get
    End Property

    ''' <summary>
    ''' The base implementation returns Nothing for every row number, so callers must handle
    ''' Nothing.
    ''' </summary>
    Public Overridable Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        Return Nothing
    End Function
End Class
