' Classifies a monthly schedule record by its service type and service code. Most checks use the
' first two characters of 対象_サービス種類 as the type prefix. Instance members read one record: pattern
' numbers for A2/A6 from master text, life-support tests for type 11, and flags that drop rows
' from the summary table. Shared members scan a record list for one prefix and report whether any
' record bills per visit or monthly/prorated. Non-insurance lookups pick a data source by the
' year-month of サービス開始日時.
Option Strict On
Imports FCLib

Partial Public Class c月間DB_データ
	Implements System.IComparable
	Implements I介護スケジュール_初回加算

    ''' <summary>
    ''' Returns a pattern number from 1 to 5, or 0 when the prefix is not A2/A6, no master row
    ''' matches, or no marker is found. Master rows are fetched for the start date and prefix,
    ''' filtered to those whose first four characters equal the service code, and text from
    ''' character 12 of the first match is examined.
    ''' </summary>
    Public Function GetA2A6訪問型通所型サービス独自_パターン() As Integer
        If Mid(対象_サービス種類, 1, 2) = "A2" OrElse Mid(対象_サービス種類, 1, 2) = "A6" Then
            Dim xList = Ver4対応_サービスコード.Get介護保険マスタ(サービス開始日時, Left(対象_サービス種類, 2)).Where(Function(a) Mid(a, 1, 4) = 対象_サービスコード)
            Dim wDataLen As String = String.Empty

            If xList.FirstOrDefault IsNot Nothing Then
                wDataLen = Mid(xList.FirstOrDefault, 12)
            Else
                'スケジュールの変更により、この時点でList ＝　0件になる場合がある（ADL値35才以下→25才以下　への変更により
                Return 0
            End If

            ' For A6 the marker sits at position 10 of that text: "／３" there gives 3, and a lone
            ' "１" or "２" gives 1.
            If Mid(対象_サービス種類, 1, 2) = "A6" Then
                If Mid(wDataLen, 10, 2) = "／２" Then
                    Return 2
                ElseIf Mid(wDataLen, 10, 2) = "／３" Then
                    Return 3
                ElseIf Mid(wDataLen, 10, 2) = "／４" Then
                    Return 4
                ElseIf Mid(wDataLen, 10, 2) = "／５" Then
                    Return 5
                ElseIf Mid(wDataLen, 10, 1) = "１" OrElse Mid(wDataLen, 10, 1) = "２" Then
                    Return 1
                End If
            Else
                ' For A2 the marker moves to position 13 when "短時間" occupies positions 6–8,
                ' otherwise it is at 11. The fallback of 1 comes from the service code's first
                ' digit, not from the master text.
                If Mid(wDataLen, 6, 3) = "短時間" Then
                    If Mid(wDataLen, 13, 2) = "／２" Then
                        Return 2
                    ElseIf Mid(wDataLen, 13, 2) = "／３" Then
                        Return 3
                    ElseIf Mid(wDataLen, 13, 2) = "／４" Then
                        Return 4
                    ElseIf Mid(wDataLen, 13, 2) = "／５" Then
                        Return 5
                    ElseIf Mid(対象_サービスコード, 1, 1) = "1" OrElse Mid(対象_サービスコード, 1, 1) = "2" Then
                        Return 1
                    End If
                Else
                    If Mid(wDataLen, 11, 2) = "／２" Then
                        Return 2
                    ElseIf Mid(wDataLen, 11, 2) = "／３" Then
                        Return 3
                    ElseIf Mid(wDataLen, 11, 2) = "／４" Then
                        Return 4
                    ElseIf Mid(wDataLen, 11, 2) = "／５" Then
                        Return 5
                    ElseIf Mid(対象_サービスコード, 1, 1) = "1" OrElse Mid(対象_サービスコード, 1, 1) = "2" Then
                        Return 1
                    End If
                End If
            End If
        End If

        Return 0
    End Function

    ''' <summary>
    ''' True when any record with the same prefix has an A1 or A2 care-fee category containing Ⅳ, Ⅴ,
    ''' Ⅵ or 短時間. Any other prefix, or an empty list, gives False.
    ''' </summary>
    Public Shared Function isA1A2_回数単位を含む(iList As List(Of c月間DB_データ), iサービス種類 As String) As Boolean

        Dim wサービス種類 = iサービス種類
        wサービス種類 = Mid(wサービス種類, 1, 2)


        For Each w In iList.Where(Function(item) Mid(item.対象_サービス種類, 1, 2) = wサービス種類)
            Dim wDataLen As String = ""
            If wサービス種類 = "A1" Then
                wDataLen = w.対象_A1_訪問型サービスみなし_介護費区分
            ElseIf wサービス種類 = "A2" Then
                wDataLen = w.対象_A2_訪問型サービス独自_介護費区分
            Else
                Continue For
            End If

            If wDataLen.Contains("Ⅳ") OrElse wDataLen.Contains("Ⅴ") OrElse _
              wDataLen.Contains("Ⅵ") OrElse wDataLen.Contains("短時間") Then
                Return True
            End If

        Next

        Return False

    End Function


    ''' <summary>
    ''' Counterpart that checks A1 categories for Ⅰ, Ⅱ or Ⅲ; every other prefix, A2 included, gives
    ''' False.
    ''' </summary>
    Public Shared Function isA1A2_月単位Or日割を含む(iList As List(Of c月間DB_データ), iサービス種類 As String) As Boolean

        Dim wサービス種類 = iサービス種類
        wサービス種類 = Mid(wサービス種類, 1, 2)

        For Each w In iList.Where(Function(item) Mid(item.対象_サービス種類, 1, 2) = wサービス種類)
            Dim wDataLen As String = ""
            If wサービス種類 = "A1" Then
                wDataLen = w.対象_A1_訪問型サービスみなし_介護費区分
            Else
                Continue For
            End If

            If wDataLen.Contains("Ⅰ") OrElse wDataLen.Contains("Ⅱ") OrElse _
              wDataLen.Contains("Ⅲ") Then
                Return True
            End If

        Next

        Return False

    End Function
    ''' <summary>
    ''' Stops at the first matching record that Is通所型サービス_回数 reports as per visit.
    ''' </summary>
    Public Shared Function isA5A6_回数単位を含む(iList As List(Of c月間DB_データ), iサービス種類 As String) As Boolean

        Dim wサービス種類 = iサービス種類
        wサービス種類 = Mid(wサービス種類, 1, 2)


        For Each w In iList.Where(Function(item) Mid(item.対象_サービス種類, 1, 2) = wサービス種類)
            If w.Is通所型サービス_回数() Then Return True
        Next

        Return False

    End Function
    ''' <summary>
    ''' True when any matching record is not per visit, so a mixed list makes both this and the
    ''' per-visit check true.
    ''' </summary>
    Public Shared Function isA5A6_月単位Or日割を含む(iList As List(Of c月間DB_データ), iサービス種類 As String) As Boolean

        Dim wサービス種類 = iサービス種類
        wサービス種類 = Mid(wサービス種類, 1, 2)

        For Each w In iList.Where(Function(item) Mid(item.対象_サービス種類, 1, 2) = wサービス種類)
            If w.Is通所型サービス_回数() = False Then Return True
        Next

        Return False

    End Function
    ''' <summary>
    ''' Only type 11 qualifies, and the code name must contain 生活 but not 身, so names that also
    ''' mention 身 are excluded.
    ''' </summary>
    Public Function is訪問介護サービス_生活援助() As Boolean
        If 11 = fc.ToInt(対象_サービス種類) Then
            If 0 = InStr(対象_サービスコード名称, "身") AndAlso
                0 < InStr(対象_サービスコード名称, "生活") Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' For type 11 this is the negation of the life-support test; other types give False, so it is
    ''' not a plain complement.
    ''' </summary>
    Public Function is訪問介護サービス_生活援助のみ以外() As Boolean
        If 11 = fc.ToInt(対象_サービス種類) Then
            Return is訪問介護サービス_生活援助() = False
        End If
        Return False
    End Function

    Public Function isサービス提供体制強化加算_月内で統一するサービス() As Boolean

        Return 請求Utility.isサービス提供体制強化加算_月内で統一するサービス(Left(対象_サービス種類, 2))

    End Function
    Public ReadOnly Property Is単独算定可能スケジュール() As Boolean
        Get
            Return 請求Utility.is単独算定可能スケジュール(Mid(対象_サービス種類, 1, 2), 対象_サービスコード)
        End Get
    End Property
    ''' <summary>
    ''' True only for independent fixed-rate or fixed-amount comprehensive services whose code
    ''' record, found by insurer number, start month, prefix and code, has calculation unit 2. A
    ''' missing record gives False.
    ''' </summary>
    Public ReadOnly Property Is日単位_総合事業定率定額() As Boolean
        Get
            Dim wサービス種類2 = Mid(対象_サービス種類, 1, 2)
            If c請求_基本.is総合事業_独自定率サービス(wサービス種類2) OrElse
                c請求_基本.is総合事業_独自定額サービス(wサービス種類2) Then
                Dim wコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(
                                Me.対象_総合事業_保険者番号, Me.対象_総合事業_適用開始年月,
                                wサービス種類2, Me.対象_サービスコード)
                If wコード IsNot Nothing Then
                    If fc.ToInt(wコード.算定単位) = 2 Then
                        Return True
                    End If
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' A row is left out when it is a 7X reduction row or initial-addition row, or when it cannot
    ''' be billed on its own.
    ''' </summary>
    Public ReadOnly Property Is実績集計表で除外する() As Boolean
        Get
            Return Is地域密着型_7X_減算独立行 OrElse
                Is地域密着型_7X_初期加算行 OrElse
                Is単独算定可能スケジュール = False
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes 対象_通所_ADL値 directly, so both names share one value.
    ''' </summary>
    Public Property 対象_XX_ADL値() As String
        Get
            Return 対象_通所_ADL値
        End Get
        Set(value As String)
            対象_通所_ADL値 = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes 対象_通所_ADL値測定日 directly, so both names share one value.
    ''' </summary>
    Public Property 対象_XX_ADL値_測定日() As Date
        Get
            Return 対象_通所_ADL値測定日
        End Get
        Set(value As Date)
            対象_通所_ADL値測定日 = value
        End Set
    End Property
    ''' <summary>
    ''' The 201910 lookup is used when the start year-month is at least "201910". This string
    ''' comparison holds because both sides have six digits. An empty year-month returns a new empty
    ''' 201910 object rather than Nothing.
    ''' </summary>
    Private Function get保険外サービス(cd As String) As cデータ_登録_保険外サービスBase
        Dim wYM = Me.getYYYYMM()
        If wYM <> "" Then
            If wYM >= 201910.ToString() Then
                Return mCashManager.Get保険外サービス情報_201910(cd)
            End If
            Return mCashManager.Get保険外サービス情報(cd)
        End If
        Return New cデータ_登録_保険外サービス_201910()
    End Function

    ''' <summary>
    ''' Returns "" whenever the formatted date is not exactly six characters, and callers treat that
    ''' as "no month".
    ''' </summary>
    Private Function getYYYYMM() As String
        Dim YM = Me.サービス開始日時.ToString("yyyyMM")
        If Len(YM) = 6 Then
            Return YM
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Holds one entry per office key and service type pair, with two flags that accumulate across
    ''' Add calls.
    ''' </summary>
    Private Class 中山間XX加算_データ
        Public FK_事業所 As String
        Public サービス種類 As String
        Public Is事業所加算あり As Boolean
        Public Is利用者加算あり As Boolean

        ''' <summary>
        ''' Calls with both flags false are ignored. A matching entry only has flags raised, never
        ''' cleared; otherwise a new entry is appended. For example, Add(list, "X", "11", True,
        ''' False) followed by Add(list, "X", "11", False, True) leaves a single entry with both
        ''' flags true.
        ''' </summary>
        Public Shared Sub Add(
            ByVal ioリスト As List(Of 中山間XX加算_データ),
            ByVal iFK_事業所 As String, ByVal iサービス種類 As String,
            ByVal is事業所加算 As Boolean,
            ByVal is利用者加算 As Boolean
            )
            If is事業所加算 = False AndAlso is利用者加算 = False Then
                Exit Sub
            End If
            For Each w In ioリスト
                If w.FK_事業所 = iFK_事業所 AndAlso
                        w.サービス種類 = iサービス種類 Then
                    If is事業所加算 Then
                        w.Is事業所加算あり = True
                    End If
                    If is利用者加算 Then
                        w.Is利用者加算あり = True
                    End If
                    Exit Sub
                End If
            Next
            Dim wL = New 中山間XX加算_データ
            wL.FK_事業所 = iFK_事業所
            wL.サービス種類 = iサービス種類
            wL.Is事業所加算あり = is事業所加算
            wL.Is利用者加算あり = is利用者加算
            ioリスト.Add(wL)
        End Sub

        ''' <summary>
        ''' Linear search that returns the first entry matching both keys, or Nothing.
        ''' </summary>
        Public Shared Function Find(ByVal ioリスト As List(Of 中山間XX加算_データ), ByVal iFk_事業所 As String, ByVal iサービス種類 As String) As 中山間XX加算_データ
            For Each w In ioリスト
                If w.FK_事業所 = iFk_事業所 AndAlso
                        w.サービス種類 = iサービス種類 Then
                    Return w
                End If
            Next
            Return Nothing
        End Function
    End Class

    Public Class c指定日のスケジュールのn回目m回
        Public n回目 As Integer
        Public m回 As Integer
    End Class
End Class
