' Classifies 総合事業 services by the first two characters of the service type: A1–A4 are 訪問型 and
' A5–A8 are 通所型, split into A2/A6, A3/A7 (独自定率) and A4/A8 (独自定額). For the current row it reads the
' matching service-code master from get該当サービスコードマスタ to derive the calculation unit, monthly and
' weekly limits, benefit rate and user charge. Option-row codes are looked up by pattern, falling
' back to lower patterns and setting ErrMsg when none is registered. Further helpers decide
' own-office status, short-stay add-on rows and the municipal add-on setting of the responsible
' insurer.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Partial Public Class c請求_基本

#Region "総合事業_独自定率、定額"
    ''' <summary>
    ''' True only for a 独自定率 or 独自定額 row whose master has exactly one entry with 算定単位 of 月毎; no
    ''' entry, several entries or another unit all give False.
    ''' </summary>
    Private ReadOnly Property is総合事業_独自定率定額_月単位 As Boolean
        Get
            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                Dim Lマスタ As List(Of cデータ_登録情報_総合事業サービスコード) = get該当サービスコードマスタ()
                If Lマスタ IsNot Nothing AndAlso Lマスタ.Count = 1 Then
                    If ToInt(Lマスタ(0).算定単位, False) = en.スケジュール_算定単位.月毎 Then
                        Return True
                    End If
                End If
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same test as the monthly flag, but the single master entry must have 算定単位 of 週毎.
    ''' </summary>
    Public ReadOnly Property is総合事業_独自定率定額_週単位 As Boolean
        Get
            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                Dim Lマスタ As List(Of cデータ_登録情報_総合事業サービスコード) = get該当サービスコードマスタ()
                If Lマスタ IsNot Nothing AndAlso Lマスタ.Count = 1 Then
                    If ToInt(Lマスタ(0).算定単位, False) = en.スケジュール_算定単位.週毎 Then
                        Return True
                    End If
                End If
            End If
            Return False
        End Get
    End Property

    Private Function is総合事業独自定率定額_支給限度額対象外() As Boolean
        Dim lcnt As Integer

        If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
            ' Any master entry passing 医療保険外or保険者独自適用あり makes the row count as outside the payment
            ' limit; for example one match among three entries gives True.
            lcnt = (From i In get該当サービスコードマスタ() Where (医療保険外or保険者独自適用あり(i))).Count
            Return 0 < lcnt
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' A detail row takes 給付率 from the first master entry. A total row has an empty service code
    ''' and uses the rate shared by all its details. When neither branch returns, the property
    ''' yields the Integer default of 0.
    ''' </summary>
    Public ReadOnly Property 総合事業_独自定率_給付率 As Integer
        Get
            If is総合事業_独自定率 Then
                If サービスコード <> "" Then
                    Dim マスタ = get該当サービスコードマスタ()
                    If マスタ.Count > 1 Then
                    End If
                    For Each dr As cデータ_登録情報_総合事業サービスコード In マスタ
                        Return dr.給付率
                    Next
                ElseIf Is合計行 Then
                    Return 保険給付率_独自定率合計行_全明細同一給付率
                End If
            End If
        End Get
    End Property


    ''' <summary>
    ''' Integer.MinValue marks that no single unit charge exists: it is returned for non-独自定額 rows,
    ''' an empty service code, a Nothing master, or zero or several entries.
    ''' </summary>
    Public ReadOnly Property 総合事業_独自定額_利用者負担単価金額 As Integer
        Get
            If is総合事業_独自定額 Then
                If サービスコード <> "" Then
                    Dim マスタ = get該当サービスコードマスタ()
                    If マスタ Is Nothing Then Return Integer.MinValue
                    If マスタ.Count > 1 Then
                        Return Integer.MinValue
                    ElseIf マスタ.Count = 0 Then
                        Return Integer.MinValue
                    End If
                    Return マスタ(0).利用者負担額
                End If
            End If
            Return Integer.MinValue
        End Get
    End Property


    ''' <summary>
    ''' Returns 利用者負担額 of the first master entry. For non-独自定額 rows or an empty master no Return is
    ''' reached, so the result is 0.
    ''' </summary>
    Public ReadOnly Property 総合事業_独自定額_利用者負担額 As Integer
        Get
            If is総合事業_独自定額 Then
                Dim マスタ = get該当サービスコードマスタ()
                For Each dr As cデータ_登録情報_総合事業サービスコード In マスタ
                    Return dr.利用者負担額
                Next

            Else
                '独自定額以外
            End If
        End Get
    End Property

    ''' <summary>
    ''' Assigning to the property name inside Get sets its return value. Each branch needs exactly
    ''' one master entry; other cases, including a unit that matches no branch, give 0.
    ''' </summary>
    Public ReadOnly Property 総合事業_月毎の制限回数 As Integer
        Get
            If is総合事業_独自A2A6 OrElse is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                Dim マスタ = get該当サービスコードマスタ()
                If マスタ.Count > 1 Then
                End If
                ' A half-yearly or yearly limit period is not capped per month, so the monthly
                ' limit is Integer.MaxValue.
                If (マスタ.Count = 1) AndAlso ((マスタ(0).算定回数制限期間 = en.総合事業_サービスコード_算定回数制限期間.半年間) OrElse
                                              (マスタ(0).算定回数制限期間 = en.総合事業_サービスコード_算定回数制限期間.年間)) Then
                    総合事業_月毎の制限回数 = Integer.MaxValue
                ElseIf (マスタ.Count = 1) AndAlso (ToInt(マスタ(0).算定単位, False) = en.スケジュール_算定単位.月毎) Then
                    総合事業_月毎の制限回数 = Math.Max(マスタ(0).制限日数_回数, 1)
                ElseIf (マスタ.Count = 1) AndAlso (ToInt(マスタ(0).算定単位, False) = en.スケジュール_算定単位.日毎 OrElse ToInt(マスタ(0).算定単位, False) = en.スケジュール_算定単位.利用毎) Then
                    ' For daily or per-use units, 0 or Integer.MinValue in 制限日数_回数 means no limit;
                    ' for example 8 gives a monthly limit of 8.
                    If 0 = マスタ(0).制限日数_回数 OrElse Integer.MinValue = マスタ(0).制限日数_回数 Then
                        総合事業_月毎の制限回数 = Integer.MaxValue
                    Else
                        総合事業_月毎の制限回数 = マスタ(0).制限日数_回数
                    End If
                ElseIf (マスタ.Count = 1) AndAlso (ToInt(マスタ(0).算定単位, False) = en.スケジュール_算定単位.週毎) Then
                    ' A weekly unit is capped per month only when its limit period is 月間; any
                    ' other period is unlimited per month.
                    If マスタ(0).算定回数制限期間 = en.総合事業_サービスコード_算定回数制限期間.月間 Then
                        If 0 = マスタ(0).制限日数_回数 OrElse Integer.MinValue = マスタ(0).制限日数_回数 Then
                            総合事業_月毎の制限回数 = Integer.MaxValue
                        Else
                            総合事業_月毎の制限回数 = マスタ(0).制限日数_回数
                        End If
                    Else
                        総合事業_月毎の制限回数 = Integer.MaxValue
                    End If
                Else
                    総合事業_月毎の制限回数 = 0
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' A weekly unit allows one per week; every other unit is unlimited. Rows that are not 独自定率 or
    ''' 独自定額 reach no assignment and yield 0.
    ''' </summary>
    Public ReadOnly Property 総合事業_週毎の制限回数 As Integer
        Get
            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                Dim マスタ = get該当サービスコードマスタ()
                If マスタ.Count > 1 Then
                End If
                If (マスタ.Count = 1) AndAlso (ToInt(マスタ(0).算定単位, False) = en.スケジュール_算定単位.週毎) Then
                    総合事業_週毎の制限回数 = 1
                Else
                    総合事業_週毎の制限回数 = Integer.MaxValue
                End If
            Else
                'エラー
            End If
        End Get
    End Property

    ''' <summary>
    ''' Each of these classifiers compares only the first two characters, so "A2" followed by any
    ''' suffix still matches.
    ''' </summary>
    Public Shared Function is総合事業_独自A2A6サービス(iサービス種類 As String) As Boolean
        Return (Mid(iサービス種類, 1, 2) = "A2") OrElse (Mid(iサービス種類, 1, 2) = "A6")
    End Function

    Public Shared Function is総合事業_独自定率サービス(iサービス種類 As String) As Boolean
        Return (Mid(iサービス種類, 1, 2) = "A3") OrElse (Mid(iサービス種類, 1, 2) = "A7")
    End Function

    Public Shared Function is総合事業_独自定額サービス(iサービス種類 As String) As Boolean
        Return (Mid(iサービス種類, 1, 2) = "A4") OrElse (Mid(iサービス種類, 1, 2) = "A8")
    End Function

    Public Shared Function is総合事業_訪問型(iサービス種類 As String) As Boolean
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Return (Mid(iサービス種類, 1, 2) = "A1") OrElse (Mid(iサービス種類, 1, 2) = "A2") OrElse (Mid(iサービス種類, 1, 2) = "A3") OrElse (Mid(iサービス種類, 1, 2) = "A4")
    End Function

    Public Shared Function is総合事業_通所型(iサービス種類 As String) As Boolean
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Return (Mid(iサービス種類, 1, 2) = "A5") OrElse (Mid(iサービス種類, 1, 2) = "A6") OrElse (Mid(iサービス種類, 1, 2) = "A7") OrElse (Mid(iサービス種類, 1, 2) = "A8")
    End Function

    ''' <summary>
    ''' Looks up the master with the service type normalised through ToInt and the year-month of
    ''' サービス開始_日時 as the reference date.
    ''' </summary>
    Private Function get総合事業オプション行マスタ(iサービス種類 As String, iサービスコード As String) As List(Of cデータ_登録情報_総合事業サービスコード)
        Return get事業サービスコードList(ToInt(iサービス種類, False).ToString, iサービスコード, ToInt(西暦YM_Int(Me.サービス開始_日時), False).ToString)
    End Function
    Private Function get総合事業オプション行名称(iサービス種類 As String, iサービスコード As String) As String
        ' Each master line holds the four-character service code at its start and the name from
        ' the 12th character on. An empty string is returned when no line matches.
        For Each s As String In Ver4対応_サービスコード.Get介護保険マスタ(サービス開始_日時, iサービス種類)
            If iサービスコード = Mid(s, 1, 4) Then
                Return Mid(s, 12)
            End If
        Next
        Return ""

    End Function

    ''' <summary>
    ''' Writes ErrMsg only when the option code has no master entry. The message joins type, code
    ''' and name, so an unknown name leaves a gap before the text.
    ''' </summary>
    Protected Sub set総合事業オプション行エラー(iサービス種類 As String, iサービスコード As String)
        Dim m = get総合事業オプション行マスタ(iサービス種類, iサービスコード)
        If (m Is Nothing) OrElse (m.Count = 0) Then
            Dim サービス名称 = get総合事業オプション行名称(iサービス種類, iサービスコード)
            Me.ErrMsg = iサービス種類 & iサービスコード & " " _
                      & サービス名称 & " のマスタが登録されていません"

        End If
    End Sub
    ''' <summary>
    ''' iデフォルト_パターン は 0- MAXー１
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="iサービスコードリスト"></param>
    ''' <param name="iデフォルト_パターン"></param>
    ''' <param name="i見つかったサービスコード"></param>
    ''' <param name="i見つかったパターン"></param>
    ''' <remarks></remarks>
    Protected Sub Searchオプション行(iサービス種類 As String,
                               iサービスコードリスト() As String,
                               iデフォルト_パターン As Integer,
                               ByRef i見つかったサービスコード As String,
                               ByRef i見つかったパターン As Integer)

        ' The code list must hold 1 to 5 entries and the default index must be below 5. The index
        ' must also lie inside the list, or indexing fails.
        If (iサービスコードリスト.Count = 0) OrElse (iサービスコードリスト.Count > 5) OrElse (iデフォルト_パターン >= 5) Then
            fc._Assert(False, "オプション行探索エラー")
        End If

        ' Walks from the default pattern down to 0 and stops at the first code with exactly one
        ' master entry. For example, with default 2 and codes a, b, c, it checks c and then b; if
        ' b matches, it returns b with pattern 2.
        For j As Integer = iデフォルト_パターン To 0 Step -1
            Dim s As String = iサービスコードリスト(j)
            Dim li = get総合事業オプション行マスタ(iサービス種類, s)
            If (li IsNot Nothing) AndAlso (li.Count = 1) Then
                i見つかったサービスコード = s
                ' The found pattern is 1-based, one more than the list index.
                i見つかったパターン = j + 1
                Return
            End If
        Next

        ' When nothing matches, the ByRef outputs are left untouched and the error names the code
        ' at the default pattern.
        set総合事業オプション行エラー(iサービス種類, iサービスコードリスト(iデフォルト_パターン))
    End Sub

#End Region

    Public Function Is自社事業所() As Boolean
        Return Is自社事業所(FK_事業所_保険外変換, サービス種類_保険外変換)
    End Function

    ''' <summary>
    ''' 継承元のFK_事業所はhashtabeで持っている
    ''' </summary>
    ''' <param name="i事業所PK_保険外変換"></param>
    ''' <param name="iサービス種類_保険外変換"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Is自社事業所(i事業所PK_保険外変換 As String, iサービス種類_保険外変換 As String) As Boolean
        ' First compares against the cached own-office FK for this service type. Only type "99"
        ' falls back to checking whether any own office offers the given office for any service
        ' type.
        If mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類_保険外変換) = i事業所PK_保険外変換 Then Return True

        Dim 自社情報 = mCashManager.Get自社情報()
        If iサービス種類_保険外変換 = "99" Then
            If 自社情報.Contains事業所AsAny提供サービス種類(i事業所PK_保険外変換) Then
                Return True
            End If
        End If
        Return False
    End Function

    Public Shared Function isサービスマスタ存在(基準日付 As Date,
                              サービス種類 As String,
                              サービスコード As String,
                              保険者番号 As String) As Boolean
        ' True when at least one master entry exists for the year-month of 基準日付 and the given
        ' insurer.
        Dim li = get事業サービスコードList(サービス種類, サービスコード, 西暦YM_Int(基準日付).ToString, 保険者番号)
        If li Is Nothing OrElse (li.Count = 0) Then
            Return False
        End If
        Return True
    End Function

    Public Shared Function getサービス名称(基準年月 As Date, サービス種類 As String, サービスコード As String) As String

        ' Only A2/A6 types are resolved, from the 介護保険 master, using the same layout of code in
        ' the first four characters and name from the 12th; all others return "".
        If is総合事業_独自A2A6サービス(サービス種類) Then
            For Each s As String In Ver4対応_サービスコード.Get介護保険マスタ(基準年月, サービス種類)
                If サービスコード = Mid(s, 1, 4) Then
                    Return Mid(s, 12)
                End If
            Next
        End If
        Return ""

    End Function

    Public Shared Function getサービス名称_独自定率定額(基準年月 As Date, サービス種類 As String, サービスコード As String, 保険者番号 As String) As String
        ' A3/A4/A7/A8 names come from the service-code master and need exactly one entry for the
        ' year-month and insurer.
        If is総合事業_独自定率サービス(サービス種類) OrElse is総合事業_独自定額サービス(サービス種類) Then
            Dim li = get事業サービスコードList(Mid(サービス種類, 1, 2), サービスコード, 西暦YM_Int(基準年月).ToString, 保険者番号)
            If li IsNot Nothing AndAlso li.Count = 1 Then
                Return li(0).サービス名称
            End If
        End If
        Return ""
    End Function
    ''' <summary>単独算定で呼ばれる</summary>
    ''' <returns></returns>
    Overridable ReadOnly Property Isリハビリマネジメント加算_単独 As Boolean
        Get
            ' The key is the two-character service type followed by the service code.
            Return 請求Utility.isリハビリマネジメント加算ⅡorⅢ(Left(サービス種類, 2) & サービスコード)
        End Get
    End Property

    Public ReadOnly Property Is単独算定可能スケジュール() As Boolean
        Get
            Return 請求Utility.is単独算定可能スケジュール(Left(サービス種類, 2), サービスコード)
        End Get
    End Property

#Region "療養食加算 月額適用"
    Public Function get療養食加算_合計数() As Integer
        ' Counts the characters '1' in the date list: "0110" gives 2, and an empty or Nothing list
        ' gives 0.
        If String.IsNullOrEmpty(_s療養食_日付リスト) Then Return 0
        Return _s療養食_日付リスト.Sum(Function(ary) If(ary = "1"c, 1, 0))
    End Function
#End Region

#Region "短期系 個別計算"
    Public ReadOnly Property IsTypeOf短期系スケジュール() As Boolean
        Get
            Select Case True
                ' Eight short-stay schedule subclasses, covering care and prevention variants of
                ' 21, 22, 23 and 2A, count as short-stay.
                Case TypeOf Me Is c月間スケジュール21_短期生活,
                     TypeOf Me Is c月間スケジュール24_予防短期生活,
                     TypeOf Me Is cNew月間スケジュール22_短期老健,
                     TypeOf Me Is cNew月間スケジュール25_予防短期老健,
                     TypeOf Me Is c月間スケジュール23_短期医療,
                     TypeOf Me Is c月間スケジュール26_予防短期医療,
                     TypeOf Me Is c月間スケジュール2A_短期介護院,
                     TypeOf Me Is c月間スケジュール2B_予防短期介護院
                    Return True
            End Select
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Only the 22, 25, 21 and 24 schedules carry a per-day list. Any other type leaves the output
    ''' as the caller passed it. A detail row is needed when any day holds "1": "0010" gives True,
    ''' while "0000" gives False.
    ''' </summary>
    Private Shared Sub Get個別加算_日付リスト(iスケジュールデータ As c請求_基本, ByRef o個別加算_日付リスト As String, ByRef oIs明細行生成が必要 As Boolean)
        Select Case True
            Case (TryCast(iスケジュールデータ, cNew月間スケジュール22_短期老健) IsNot Nothing)
                o個別加算_日付リスト = TryCast(iスケジュールデータ, cNew月間スケジュール22_短期老健)._s個別リハ_日付リスト
            Case (TryCast(iスケジュールデータ, cNew月間スケジュール25_予防短期老健) IsNot Nothing)
                o個別加算_日付リスト = TryCast(iスケジュールデータ, cNew月間スケジュール25_予防短期老健)._s個別リハ_日付リスト
            Case (TryCast(iスケジュールデータ, c月間スケジュール21_短期生活) IsNot Nothing)
                o個別加算_日付リスト = TryCast(iスケジュールデータ, c月間スケジュール21_短期生活)._s個別機能訓練_日付リスト
            Case (TryCast(iスケジュールデータ, c月間スケジュール24_予防短期生活) IsNot Nothing)
                o個別加算_日付リスト = TryCast(iスケジュールデータ, c月間スケジュール24_予防短期生活)._s個別機能訓練_日付リスト
        End Select

        oIs明細行生成が必要 = (0 < InStr(o個別加算_日付リスト, "1"))
    End Sub


    ''' <summary>短期 + 療養食 or 短期 + 個別加算 </summary>
    ''' <returns></returns>
    Public ReadOnly Property Is短期系_個別加算 As Boolean
        Get
            ' Select Case True takes the first Case whose listed conditions include a True one.
            ' The prevention 22 type uses the code constant of the 22 class.
            Select Case True
                Case (intサービス種類 = en2210.サービス種類.move21_短期生 AndAlso サービスコード = c月間スケジュール21_短期生活.Code個別機能訓練加算),
                     (intサービス種類 = en2410.サービス種類.予防21_短期生 AndAlso サービスコード = c月間スケジュール21_短期生活.Code個別機能訓練加算),
                     (intサービス種類 = en2210.サービス種類.move22_短期老 AndAlso サービスコード = cNew月間スケジュール22_短期老健.Code個別リハビリ加算),
                     (intサービス種類 = en2510.サービス種類.予防22_短期老 AndAlso サービスコード = cNew月間スケジュール22_短期老健.Code個別リハビリ加算)
                    Return True
            End Select
            Return False
        End Get
    End Property
    ''' <summary>短期 + 療養食 or 短期 + 個別加算 </summary>
    ''' <returns></returns>
    Public ReadOnly Property Is短期系_療養食加算 As Boolean
        Get
            ' Types 2A and 2B compare the raw サービス種類 string rather than intサービス種類, and both use
            ' the constant of the 2A class.
            Select Case True
                Case (intサービス種類 = en2210.サービス種類.move21_短期生 AndAlso サービスコード = c月間スケジュール21_短期生活.Code療養食加算),
                     (intサービス種類 = en2410.サービス種類.予防21_短期生 AndAlso サービスコード = c月間スケジュール21_短期生活.Code療養食加算),
                     (intサービス種類 = en2210.サービス種類.move22_短期老 AndAlso サービスコード = cNew月間スケジュール22_短期老健.Code療養食加算),
                     (intサービス種類 = en2510.サービス種類.予防22_短期老 AndAlso サービスコード = cNew月間スケジュール22_短期老健.Code療養食加算),
                     (intサービス種類 = en2310.サービス種類.move23_短期病 AndAlso サービスコード = c月間スケジュール23_短期医療.Code病院療養_療養食加算),
                     (intサービス種類 = en2310.サービス種類.move23_短期診 AndAlso サービスコード = c月間スケジュール23_短期医療.Code診療所_療養食加算),
                     (intサービス種類 = en2310.サービス種類.move23_MLG想定_短期認知症型 AndAlso サービスコード = c月間スケジュール23_短期医療.Code認知症_療養食加算),
                     (intサービス種類 = en2610.サービス種類.予防23_短期病 AndAlso サービスコード = c月間スケジュール23_短期医療.Code病院療養_療養食加算),
                     (intサービス種類 = en2610.サービス種類.予防23_短期診 AndAlso サービスコード = c月間スケジュール23_短期医療.Code診療所_療養食加算),
                     (intサービス種類 = en2610.サービス種類.予防23_MLG想定_短期認知症型 AndAlso サービスコード = c月間スケジュール23_短期医療.Code認知症_療養食加算),
                     (サービス種類 = "2A" AndAlso サービスコード = c月間スケジュール2A_短期介護院.Code療養食加算),
                     (サービス種類 = "2B" AndAlso サービスコード = c月間スケジュール2A_短期介護院.Code療養食加算)
                    Return True
            End Select
            Return False
        End Get
    End Property
#End Region

#Region "A2,A6 パターン"
    Public Property _A2_パターン As Integer
    Public Property _A6_パターン As Integer
#End Region

#Region "16サービス"

    Public ReadOnly Property Is16通リハ_リハビリ提供体制加算() As Boolean
        Get
            ' True only for the 通所リハ type with one of the five リハ提供体制加算 codes Ⅰ to Ⅴ.
            If (ToInt(サービス種類, False) = en2110.サービス種類.move16_通所リハ) Then
                Select Case サービスコード
                    Case c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅰ,
                         c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅱ,
                         c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅲ,
                         c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅳ,
                         c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅴ
                        Return True
                End Select
            End If
            Return False
        End Get
    End Property


#End Region

#Region "Hokensya_市町村独自加算の日割算定無From保険者 "
    Public Function get市町村独自加算の日割算定無From保険者(i基準年月 As Date, iFK_利用者 As String) As Boolean
        Dim 住所地特例 As Listデータ_利用者_住所地特例
        Dim 利用者 As cCashRiyosya
        Dim 保険情報 As cCashHokensyo
        Dim 所在地保険者番号 As String = ""

        ' An unset Date equals Nothing, so the method returns False before any cache lookup.
        If i基準年月 = Nothing Then Return False
        利用者 = mCashManager.Get利用者情報(iFK_利用者)
        保険情報 = 利用者.GetHokensyoInf(i基準年月, True, "")
        住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(iFK_利用者, i基準年月)
        ' If the user has 住所地特例 records for the month, the first record's facility-location
        ' insurer number replaces the insurer number from the insurance record.
        If 住所地特例.Count = 0 Then
            所在地保険者番号 = 保険情報.HokensyaNo
        Else
            所在地保険者番号 = 住所地特例(0).施設所在保険者番号
        End If
        ' The result is that insurer's municipal add-on setting for this row's サービス種類 at the
        ' reference month.
        Return cデータ_登録情報_保険者_市町村独自加算設定.get保険者_指定サービスの市町村独自加算設定(i基準年月, 所在地保険者番号, サービス種類)
    End Function
#End Region

End Class
