' Reads the office (事業所) setup values that billing and screens use, keyed by a two-character
' service-type code, and reports which required values are still unset. Every code-taking method
' accepts either an Integer, which is formatted to two digits (5 becomes "05"), or a String, which
' is cut to its first two characters ("151" becomes "15"). Most getters just map a code to one
' stored 詳細_ setting and return "" for codes they do not handle. Month-aware getters treat a month
' of 0 as the current YYYYMM. The 処遇改善 getters relabel stored values for months before 201704.
Imports FCLib
Imports FcFaxProvider.ModJigyosyo
Imports FirstCareV5.dJigyosyoCashProvider

Partial Public Class cCashJigyosyo

    '漢字		
    '80	サービス提供体制強化加算	処遇改善加算関連  （地域密着は参考表示。令和３年では使わない）



#Region "事業所体制"


    '事象優先改善



#End Region


    ''' <summary>
    ''' Joins key, office number and name, e.g. key "K1", number "123", name "A" gives "K1 (123) A".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return PK_サービス事業者 & " (" & 事業所番号 & ") " & 名称
    End Function

    ''' <summary>
    ''' Formatting means an Integer 0 becomes "00", which the String overload always rejects, so no
    ''' Integer reaches the "" or "0" lookup keys.
    ''' </summary>
    Public Shared Function Is自社_FK_事業所(ByVal iサービス種類 As Integer, ByVal iFK_事業所 As String) As Boolean
        Return Is自社_FK_事業所(Format(iサービス種類, "00"), iFK_事業所)
    End Function
    ''' <summary>
    ''' Returns True only when mCashManager holds a non-empty own-company office key for this
    ''' service type and it equals iFK_事業所 exactly.
    ''' </summary>
    Public Shared Function Is自社_FK_事業所(ByVal strサービス種類 As String, ByVal iFK_事業所 As String) As Boolean
        strサービス種類 = Mid(strサービス種類, 1, 2)
        'with

        '屋号ごとに認証を行っている場合     --> cdb.fk_事業所 = up.fk_事業所の条件を有効にする
        '    DBを共用している場合    up.fk_事業所 にはFCSV=0が設定されている

        'without

        '屋号ごとに認証を行っている場合     --> cdb.fk_事業所 = up.fk_事業所の条件を外す
        '    DBを共用していない場合   up.fk_事業所 には設定されない(空白)

        If "" = strサービス種類 OrElse "0" = strサービス種類 Then
            'fall thru
        Else
            ' "00" is rejected outright, while "" and "0" skip this test and go on to the lookup
            ' under those keys.
            If "00" = strサービス種類 Then
                Return False
            End If
        End If
        ' An empty entry means no own-company office is registered for the type, so no key can
        ' match.
        If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(strサービス種類) Then
            Return False

        ElseIf iFK_事業所 <> (mCashManager.認証適用後のサービス種類別自社FK_事業所List(strサービス種類)) Then
            Return False


        End If
        ' Reached only when the registered key is non-empty and equal to the one passed in.
        Return True
    End Function


    ''' <summary>
    ''' Same message list as the String overload after formatting the code to two digits.
    ''' </summary>
    Public ReadOnly Property _pエラー情報(ByVal iサービス種類 As Integer) As List(Of String)
        Get
            Return _pエラー情報(Format(iサービス種類, "00"))
        End Get
    End Property
    ''' <summary>
    ''' Builds Japanese "not set" messages for the settings this service type needs; an empty list
    ''' means every checked setting is present. A fresh list is built on each read.
    ''' </summary>
    Public ReadOnly Property _pエラー情報(ByVal iサービス種類 As String) As List(Of String)
        Get
            Dim rtn As New List(Of String)
            iサービス種類 = Mid(iサービス種類, 1, 2)
            ' This compares strings, not numbers: "05" and "10" skip the 地域区分 check, while codes
            ' such as "2A" and "A1" sort above "11" and are checked.
            If "11" <= iサービス種類 Then
                If "" = 地域区分 Then rtn.Add("「地域区分(地域単価)」が未設定です。")
            End If

            '介護職員処遇改善加算
            Select Case iサービス種類
                ' Codes whose billing needs the 処遇改善 setting; this set differs from the next one,
                ' e.g. "61" is only here and "2A" only below.
                Case "11", "61", "71", "12", "62", "15", "65", "16", "66", "72", "74", "73", "75", "21", "24", "22", "25", "23", "26", "38", "39", "27", "A1", "A2", "A5", "A6", "78"
                    If "" = get介護職員処遇改善加算_体制値(iサービス種類) Then rtn.Add("「介護職員処遇改善加算」が未設定です。")
            End Select
            '介護職員等特定処遇改善加算
            Select Case iサービス種類
                ' The 特定処遇 check runs separately, so one code can add both messages.
                Case "11", "71", "12", "62", "15", "16", "66", "72", "74", "73", "75", "21", "24", "22", "25", "23", "26", "2A", "2B", "38", "39", "27", "28", "A1", "A2", "A5", "A6", "78", "76", "68", "69", "77", "79"
                    If "" = get介護職員等特定処遇改善加算_体制値(iサービス種類) Then rtn.Add("「介護職員等特定処遇改善加算」が未設定です。")
            End Select

            '	サービス提供責任者体制	

            '	生活機能向上グループ活動加算		
            '	基本事業所情報	        事業所施設区分	
            '	基本事業所情報	        施設区分	
            '	基本事業所情報	        短期生活_施設区分
            Select Case iサービス種類
                ' Only the first matching Case runs; "15" and "78" match but add no message.
                Case "11", "61", "A1", "A2"
                    If "" = f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(iサービス種類, 0) Then rtn.Add("「サービス提供責任者体制」が未設定です。")
                Case "15"
                Case "65"
                    If "" = 詳細_介護予防通所介護_生活機能向上グループ活動加算 Then rtn.Add("「生活機能向上グループ活動加算」が未設定です。")
                Case "A5"
                    If "" = 詳細_通所型サービスA5_生活機能向上グループ活動加算 Then rtn.Add("「生活機能向上グループ活動加算」が未設定です。")
                Case "A6"
                    If "" = 詳細_通所型サービスA6_生活機能向上グループ活動加算 Then rtn.Add("「生活機能向上グループ活動加算」が未設定です。")
                Case "16", "66"
                    If "" = f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(fc.ToInt(iサービス種類, False), 0) Then rtn.Add("「施設区分」が未設定です。")
                Case "21"
                    If "" = f_Get事象優先_事業所体制_短期生活_個別機能訓練加算(fc.ToInt(iサービス種類, False), 0) Then rtn.Add("「個別機能訓練加算」が未設定です。")
                    If "" = f_Get事象優先_事業所体制_短期生活_医療連携強化加算(fc.ToInt(iサービス種類, False), 0) Then rtn.Add("「医療連携強化加算」が未設定です。")
                Case "24"
                    If "" = f_Get事象優先_事業所体制_短期生活_個別機能訓練加算(fc.ToInt(iサービス種類, False), 0) Then rtn.Add("「個別機能訓練加算」が未設定です。")
                Case "22", "25" '短期入所療養介護老健 22
                    ' 施設区分 is read for the current month and converted to an integer; only 1 or 2
                    ' leads to the 人員区分 check, so any other value, including unset, adds nothing
                    ' here.
                    Select Case fc.ToInt(f_Get事象優先_事業所体制_施設区分(iサービス種類), False)
                        Case 1, 2   '基本型or老健局相当
                            If "" = f_Get事象優先_事業所体制_短期老健_人員区分(fc.ToInt(iサービス種類, False), 0) Then rtn.Add("「人員区分(1.基本型 2.住宅強化型)」が未設定です。")
                    End Select
                Case "38", "39" '短期入所療養介護病院
                    If "" = f_Get事象優先_事業所体制_施設区分(iサービス種類) Then rtn.Add("「施設区分」が未設定です。")
                Case "78"
            End Select
            ' Messages come back in check order: 地域区分, 処遇改善, 特定処遇, then the type-specific ones.
            Return rtn
        End Get
    End Property


    Public Property YomiIndex() As Integer
        Set(ByVal value As Integer)
            mYomiIndex = value
        End Set
        Get
            Return mYomiIndex
        End Get

    End Property

    Public Function f_Get事象優先_事業所体制_施設区分(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal i年月日YYYYMMDD As Date = #12:00:00 AM#) As String
        ' Passes the optional month and date through unchanged after formatting the code.
        Return f_Get事象優先_事業所体制_施設区分(Format(iサービス種類, "00"), i年月YYYYMM_Int, i年月日YYYYMMDD)
    End Function

    ''' <summary>
    ''' Maps a service code to its stored 施設区分. Only "15" and "16" use the month or date; every
    ''' other code returns its stored value whatever month is given.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_施設区分(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal i年月日YYYYMMDD As Date = #12:00:00 AM#) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' A month of 0 is replaced by the current month, e.g. 202405 when called in that month.
        If 0 = i年月YYYYMM_Int Then
            i年月YYYYMM_Int = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False))
        End If


        If "13" = iサービス種類 Then '訪問看護 
            Return 詳細_訪問看護_施設区分
        ElseIf "63" = iサービス種類 Then  '介護予防訪問看護 
            Return 詳細_介護予防訪問看護_施設区分
        ElseIf "14" = iサービス種類 Then  '訪問リハ 
            Return 詳細_訪問リハ_施設区分
        ElseIf "64" = iサービス種類 Then  '介護予防訪問リハ 
            Return 詳細_介護予防訪問リハ_施設区分
        ElseIf "15" = iサービス種類 Then  '通所介護
            ' A Date left at its default counts as not given; the exact day is used only if it was
            ' given and the history cache is loaded, otherwise the first day of the month is used.
            If i年月日YYYYMMDD <> Nothing AndAlso cデータ_登録_事業所_履歴管理.cacheList IsNot Nothing Then
                Return 詳細_通所介護_施設区分(i年月日YYYYMMDD, False)
            Else
                Return 詳細_通所介護_施設区分(fc.d日付関係.月初(i年月YYYYMM_Int), False)
            End If

        ElseIf "16" = iサービス種類 Then '通所リハ
            Return 詳細_通所リハ_施設区分(fc.d日付関係.月初(i年月YYYYMM_Int))
        ElseIf "21" = iサービス種類 Then '短期入所生活
            Return 詳細_短期生活_施設区分
        ElseIf "24" = iサービス種類 Then '介護予防短期入所生活
            Return 詳細_介護予防短期生活_施設区分
        ElseIf "22" = iサービス種類 Then
            '短期入所療養介護老健
            Return 詳細_短期老健_施設区分
        ElseIf "25" = iサービス種類 Then '介護予防短期入所療養介護老健
            Return 詳細_介護予防短期老健_施設区分
        ElseIf "23" = iサービス種類 Then '短期入所療養介護病院
            Return 詳細_短期医療_施設区分
        ElseIf "26" = iサービス種類 Then '介護予防短期入所療養介護病院
            Return 詳細_介護予防短期医療_施設区分

        ElseIf "2A" = iサービス種類 Then '短期入所療養介護介護医療院
            Return 詳細_短期介護医療院_施設区分
        ElseIf "2B" = iサービス種類 Then '介護予防短期入所療養介護介護医療院
            Return 詳細_介護予防短期介護医療院_施設区分

        ElseIf "72" = iサービス種類 Then '認知症対応型通所介護
            Return 詳細_地域密着通所介護_施設区分
        ElseIf "74" = iサービス種類 Then '介護予防認知症対応型通所介護
            Return 詳細_介護予防地域密着通所介護_施設区分
        ElseIf "71" = iサービス種類 Then '夜間対応型訪問介護  
            Return 詳細_夜間対応型訪問介護_施設区分
        ElseIf "38" = iサービス種類 Then  '短期入所療養介護 認知症対応型共同生活介護
            Return 詳細_短期痴呆共同_施設区分
        ElseIf "39" = iサービス種類 Then  '介護予防短期入所療養介護 介護予防認知症対応型共同生活介護 
            Return 詳細_介護予防短期痴呆共同_施設区分

        ElseIf "27" = iサービス種類 Then   '短期入所療養介護 特定施設入居者生活介護 
            Return 詳細_短期特定施設_施設区分
        ElseIf "28" = iサービス種類 Then  '短期入所療養介護 地域密着型特定施設入居者生活介護

            Return 詳細_短期地域密着型特定施設_施設区分


        ElseIf "76" = iサービス種類 Then  '定期巡回随時訪問介護看護 
            Return 詳細_定期巡回随時訪問介護看護_施設区分
        ElseIf "78" = iサービス種類 Then '11以下の施設区分の「通所介護費の算定(「11.通所介護」「71.通所型サービスA1」)」を参照 
            ' Code "78" takes its value from its own 通所介護 setting rather than from this chain.
            Return 詳細_78_通所介護_施設区分()

        Else
            ' Codes not listed here, e.g. "11", give "", which callers treat as unset.
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Only 16 and 66 return a value; any other code gives "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 0 = i年月YYYYMM_Int Then
            i年月YYYYMM_Int = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False))
        End If

        If 16 = iサービス種類 Then  '通所リハ
            Return 詳細_通所リハ_施設区分_病院または老健

        ElseIf 66 = iサービス種類 Then  '介護予防通所リハ
            Return 詳細_介護予防通所リハ_施設区分_病院または老健
        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' Passes 76 and the month to the 施設区分 lookup, whose 76 branch ignores the month; True only
    ''' when the stored value converts to 1.
    ''' </summary>
    Public Function Is施設区分_定期巡回随時訪問介護看護_訪問看護サービスを行う(Optional ByVal i年月YYYYMM_Int As Integer = 0) As Boolean

        Dim s施設区分_定期巡回 As String = f_Get事象優先_事業所体制_施設区分(76, i年月YYYYMM_Int) '定期巡回随時訪問介護看護
        If 1 = fc.ToInt(s施設区分_定期巡回, False) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Only code 13 is answered; the stored flag becomes the label "2.連携する" or "1.連携しない", and any
    ''' other code gives "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_訪問看護_定期巡回随時訪問介護看護事業所と連携(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 13 = iサービス種類 Then
        Else
            Return ""
            'ともに実施
        End If

        If 詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 Then
            Return "2.連携する"
        Else
            Return "1.連携しない"
        End If
    End Function

    ''' <summary>'認知症短期集中加算　何か月目が上限か制限する。法改正 H30.6.1参照
    ''' 
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i年月YYYYMM_Int"></param>
    ''' <returns></returns>
    Public Function f_Get事象優先_事業所体制_通所リハ_認知症短期集中リハビリテーション加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String

        ' With the flag on and this office registered as the own-company office for the type, the
        ' stored value is returned before the month and code are examined.
        If is初期値を優先する AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) Then

            Return 詳細_通所リハ_認知症短期集中リハビリテーション加算

        End If

        If 0 = i年月YYYYMM_Int Then
            i年月YYYYMM_Int = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False))
        End If

        ' Otherwise only 16 yields the stored value; every other code gives "".
        If 16 = iサービス種類 Then  '通所リハ
            Return 詳細_通所リハ_認知症短期集中リハビリテーション加算

        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The month argument is not read; codes 14, 16, 64 and 66 each map to their own stored value.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(ByVal iサービス種類 As Integer, ByVal i年月YYYYMM_Int As Integer) As String
        If 14 = iサービス種類 Then
            Return 詳細_訪問リハ_リハビリマネジメント加算

        ElseIf 16 = iサービス種類 Then
            Return 詳細_通所リハ_リハビリマネジメント加算

        ElseIf 64 = iサービス種類 Then
            Return 詳細_介護予防訪問リハ_リハビリマネジメント加算

        ElseIf 66 = iサービス種類 Then
            Return 詳細_介護予防通所リハ_リハビリマネジメント加算
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Code 64 has no stored setting and always answers "2.あり"; 14 and 16 use their stored values.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_リハ系_短期集中個別リハビリ実施加算(ByVal iサービス種類 As Integer, ByVal i年月YYYYMM_Int As Integer) As String
        If 14 = iサービス種類 Then
            Return 詳細_訪問リハ_短期集中個別リハビリ実施加算

        ElseIf 64 = iサービス種類 Then
            Return "2.あり" '常に該当数を記録する
        ElseIf 16 = iサービス種類 Then
            Return 詳細_通所リハ_短期集中個別リハビリ実施加算

        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' 16 and 66 map to their own stored values; other codes give "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_通所リハ_生活行為向上リハビリ実施加算(ByVal iサービス種類 As Integer, ByVal i年月YYYYMM_Int As Integer) As String

        If 16 = iサービス種類 Then
            Return 詳細_通所リハ_生活行為向上リハビリ実施加算
        ElseIf 66 = iサービス種類 Then
            Return 詳細_介護予防通所リハ_生活行為向上リハビリ実施加算
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Only 14 and 16 are answered.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_リハ系_社会参加支援加算(ByVal iサービス種類 As Integer, ByVal i年月YYYYMM_Int As Integer) As String
        If 14 = iサービス種類 Then
            Return 詳細_訪問リハ_社会参加支援加算

        ElseIf 16 = iサービス種類 Then
            Return 詳細_通所リハ_社会参加支援加算

        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' "6.加算Ⅰ" is returned as stored for any month, because the old-label conversion would turn it
    ''' into "1.なし". Other values are converted before 201704, e.g. 201703 with "5.加算Ⅱ" gives
    ''' "5.加算Ⅰ".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(ByVal iサービス種類 As String, ByVal i年月YYYYMM_Int As Integer) As String
        Dim rtn As String = get介護職員処遇改善加算_体制値(iサービス種類)
        If rtn = "6.加算Ⅰ" Then  'クラク履歴 201504
            Return rtn

        ElseIf i年月YYYYMM_Int >= 201704 Then
            Return rtn

        Else
            '201703以前は表示が異なる
            Return convert処遇改善加算体制値_H29年3月以前(rtn)

        End If
    End Function

    ''' <summary>
    ''' Unlike the schedule-screen variant, "6.加算Ⅰ" gets no exemption, so for 201703 it becomes
    ''' "1.なし".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_介護職員処遇改善加算(ByVal iサービス種類 As String, ByVal i年月YYYYMM_Int As Integer) As String
        If i年月YYYYMM_Int >= 201704 Then
            Return get介護職員処遇改善加算_体制値(iサービス種類)
        Else
            Return convert処遇改善加算体制値_H29年3月以前(get介護職員処遇改善加算_体制値(iサービス種類))
        End If
    End Function

    ''' <summary>
    ''' Months before 201910 give "" whatever is stored, e.g. 201909 gives "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(ByVal iサービス種類 As String, ByVal i年月YYYYMM_Int As Integer) As String
        If 201910 <= i年月YYYYMM_Int Then
            Return get介護職員等特定処遇改善加算_体制値(iサービス種類)
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Only 66 is answered; 16 is not, unlike the two-argument 生活行為向上 getter.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_生活行為向上リハビリテーション実施加算(ByVal iサービス種類 As Integer) As String
        If 66 = iサービス種類 Then
            Return 詳細_介護予防通所リハ_生活行為向上リハビリ実施加算

        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Moves each label down one numeral and keeps its leading digit, e.g. "3.加算Ⅳ" becomes "3.加算Ⅲ";
    ''' any other input, including "", "1.なし" and "6.加算Ⅰ", becomes "1.なし".
    ''' </summary>
    Private Function convert処遇改善加算体制値_H29年3月以前(ByVal value As String) As String
        Select Case value
            Case "5.加算Ⅱ"
                Return "5.加算Ⅰ"
            Case "2.加算Ⅲ"
                Return "2.加算Ⅱ"
            Case "3.加算Ⅳ"
                Return "3.加算Ⅲ"
            Case "4.加算Ⅴ"
                Return "4.加算Ⅳ"
            Case Else
                Return "1.なし"

        End Select

    End Function


End Class
