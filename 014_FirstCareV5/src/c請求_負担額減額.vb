' Holds one burden-reduction certification and the shared routines that build and query a list of
' them for one target month. Add drops certifications that do not overlap the month, clips their
' period to the month, and keeps one entry per 制度, preferring the later original start. Once
' added, 有効期間_開始 holds the month's first day, and the original start is kept in m期間判定用_開始日. The
' lookups run over that list: per-service flags for the first three entries, the 率 of a type "3"
' certification paid through 国保, and the type "2" entry matching a date or month.
Imports FCLib
''' <summary>
''' 負担額減額
''' </summary>
''' <remarks></remarks>
Public Class c請求_負担額減額
    Public Is該当負担額減額 As Boolean = False      '利用者データとの整合性チェック時に衝突がなかった場合にTrue設定。
    Public 制度 As String = ""
    Public 有効期間_開始 As DateTime = Nothing
    Public 有効期間_終了 As DateTime = Nothing
    Public 備考 As String
    ''' <summary>
    ''' The certification's own start date, saved by Add before 有効期間_開始 is overwritten; Add compares
    ''' it when a second certification of the same 制度 arrives.
    ''' </summary>
    Private m期間判定用_開始日 As DateTime
    ''' <summary>
    ''' The certification period clipped to the target month, set only in Add; Get社会福祉法人確認証 tests
    ''' dates against this pair.
    ''' </summary>
    Private m対象年月内での開始日 As DateTime
    Private m対象年月内での終了日 As DateTime

    Public 率 As Double = 0
    Public 小数点以下の調整方法 As String
    Public 軽減額の算定方法 As String

    Public 助成費の支給方法 As String = ""

    Public 交付年月日 As DateTime = Nothing

    Public 社福_食費のみ_軽減率 As Integer                                                  'UP 0
    Public 社福_居住費のみ_軽減率 As Integer                                                'UP 0

    ''' <summary>
    ''' Flags indexed by service type telling whether the reduction applies; Add fills them from the
    ''' caller's list.
    ''' </summary>
    Public 減額対象_サービス種類リスト As _SS(Of Boolean) = New _SS(Of Boolean)(True)

    Public 公費本人負担額も軽減対象とする As Boolean = False

#Region "プロパティー 小数点以下調整値"
    Public ReadOnly Property _p小数点以下調整値() As Double
        Get
            ' Method 2 gives 0.9, method 3 gives 0.5, and any other value gives 0.
            Select Case fc.ToInt(小数点以下の調整方法)
                Case en小数点以下の処理.サービスごとの切り捨て
                    Return 0.9
                Case en小数点以下の処理.不足分を第1項目に反映
                    Return 0.5
                Case Else
                    Return 0
            End Select
        End Get
    End Property
#End Region
#Region "プロパティー 軽減額の算定方法"
    Public ReadOnly Property _p軽減額の算定方法() As en制度3_軽減額の算定方法
        Get
            ' Only 利用者負担額から (2) is passed through; 0, 1 and any other value all map to 費用総額から, so
            ' 不明 is never returned.
            Select Case fc.ToInt(Me.軽減額の算定方法)
                Case en制度3_軽減額の算定方法.利用者負担額から
                    Return en制度3_軽減額の算定方法.利用者負担額から
                Case Else
                    Return en制度3_軽減額の算定方法.費用総額から
            End Select
        End Get
    End Property
#End Region

#Region "プロパティー 受領委任払いや国保連による利用者請求書計算の対象"
    Public ReadOnly Property _pIs受領委任払いや国保連による利用者請求書計算の対象() As Boolean
        Get
            ' True when the payment method text contains 受領委任 or 国保連; an empty 制度 forces False.
            Dim s As Boolean = 0 < InStr(Me.助成費の支給方法, "受領委任") OrElse 0 < InStr(Me.助成費の支給方法, "国保連")
            If "" = Me.制度 Then
                s = False
            End If
            Return s
        End Get
    End Property
#End Region

    Public Sub New()
        Me.減額対象_サービス種類リスト.Clear()
    End Sub
    ''' <summary>
    ''' デリゲートから呼ばれる追加関数です。
    ''' </summary>
    ''' <param name="io減額認定リスト"></param>
    ''' <param name="i対象年月"></param>
    ''' <param name="i制度"></param>
    ''' <param name="i有効期間_開始"></param>
    ''' <param name="i有効期間_終了"></param>
    ''' <param name="i助成費の支給方法"></param>
    ''' <param name="i交付年月日"></param>
    ''' <param name="i小数点以下の調整方法"></param>
    ''' <param name="i社福_食費のみ_軽減率"></param>
    ''' <remarks></remarks>
    Public Shared Sub Add(ByRef io減額認定リスト As List(Of c請求_負担額減額), ByVal i対象年月 As DateTime, ByVal i制度 As String, ByVal i有効期間_開始 As DateTime, ByVal i有効期間_終了 As DateTime, ByVal i助成費の支給方法 As String, ByVal i交付年月日 As DateTime, ByVal i率 As Double, ByRef iサービス種類リスト As _SS(Of Boolean), ByVal i小数点以下の調整方法 As String, ByVal i社福_食費のみ_軽減率 As Integer, ByVal i社福_居住費のみ_軽減率 As Integer, ByVal i軽減額の算定方法 As String, ByVal i備考 As String, ByVal i公費本人負担額も軽減対象とする As Boolean)
        Dim pw100_対象年月内初日 As DateTime = fc.d日付関係.月初(i対象年月)        'W100@20120820
        Dim pw100_対象年月内終日 As DateTime = fc.d日付関係.月末(pw100_対象年月内初日)       'W100@20120820
        ' Rebuilt with DateSerial from year, month and day, so any time of day is dropped before
        ' the overlap test.
        Dim p有効期間_開始 As DateTime = DateSerial(fc.d日付関係.西暦Y_Int(i有効期間_開始), fc.d日付関係.西暦M_Int(i有効期間_開始), fc.d日付関係.日付D_Int(i有効期間_開始))        'W100@20120820
        Dim p有効期間_終了 As DateTime = DateSerial(fc.d日付関係.西暦Y_Int(i有効期間_終了), fc.d日付関係.西暦M_Int(i有効期間_終了), fc.d日付関係.日付D_Int(i有効期間_終了))      'W100@20120820

        ' Inclusive overlap test, so a certification ending on the month's first day still counts;
        ' anything outside the month is not added.
        If p有効期間_開始 <= pw100_対象年月内終日 AndAlso pw100_対象年月内初日 <= p有効期間_終了 Then
            '　期間チェック...OK!
        Else
            Exit Sub
        End If

        Dim i認定 As New c請求_負担額減額
        With i認定
            .制度 = i制度
            .有効期間_開始 = i有効期間_開始        'W100@20120820
            .有効期間_終了 = i有効期間_終了        'W100@20120820
            .率 = i率
            .助成費の支給方法 = i助成費の支給方法
            .交付年月日 = i交付年月日
            .減額対象_サービス種類リスト.ToCopy(iサービス種類リスト)
            ' These three flags are overwritten from related service types, whatever the copied
            ' list held for them.
            .減額対象_サービス種類リスト(enSS.訪問型) = .減額対象_サービス種類リスト(enSS.短期老健)       'W333@20230705 大阪は少し権利が大きい
            .減額対象_サービス種類リスト(enSS.通所型) = .減額対象_サービス種類リスト(enSS.通所リハ)      'W333@20230705
            .減額対象_サービス種類リスト(enSS.訪問リハ) = .減額対象_サービス種類リスト(enSS.訪問看護)      'W333@20230705 訪問リハ
            ' A 制度 of 2 always covers 調整サービス.
            If fc.ToInt(i制度) = 2 Then .減額対象_サービス種類リスト(enSS.調整サービス) = True
            .小数点以下の調整方法 = i小数点以下の調整方法
            .社福_食費のみ_軽減率 = i社福_食費のみ_軽減率
            .社福_居住費のみ_軽減率 = i社福_居住費のみ_軽減率
            ' The clip uses the original dates: a period from mid-previous-month to the 20th of
            ' the target month becomes the 1st to the 20th.
            .m対象年月内での開始日 = .有効期間_開始
            If .m対象年月内での開始日 < pw100_対象年月内初日 Then .m対象年月内での開始日 = pw100_対象年月内初日
            .m対象年月内での終了日 = .有効期間_終了
            If pw100_対象年月内終日 < .m対象年月内での終了日 Then .m対象年月内での終了日 = pw100_対象年月内終日
            .軽減額の算定方法 = i軽減額の算定方法
            .備考 = i備考
            .公費本人負担額も軽減対象とする = i公費本人負担額も軽減対象とする
        End With

        ' Walks the existing list from the front so that _pInt処理中Index gives the slot to
        ' overwrite.
        Dim i負担額減額処理中 As cFor(Of c請求_負担額減額) = New cFor(Of c請求_負担額減額)((io減額認定リスト), cFor(Of c請求_負担額減額).en処理順.先頭から)
        For Each tmp In i負担額減額処理中
            If fc.ToInt(tmp.制度) = fc.ToInt(i認定.制度) Then
                ' 有効期間_開始 is still the original start here. An existing entry from the 5th is
                ' replaced by a new one from the 15th. Either way Add stops, so each 制度 appears at
                ' most once.
                If tmp.m期間判定用_開始日 < i認定.有効期間_開始 Then
                    i認定.m期間判定用_開始日 = i認定.有効期間_開始
                    i認定.有効期間_開始 = pw100_対象年月内初日
                    io減額認定リスト(i負担額減額処理中._pInt処理中Index) = i認定
                End If
                Exit Sub
            End If
        Next
        ' The original start is saved before 有効期間_開始 becomes the month's first day; 有効期間_終了 keeps
        ' the original end.
        i認定.m期間判定用_開始日 = i認定.有効期間_開始
        i認定.有効期間_開始 = pw100_対象年月内初日                'W100@20120820
        io減額認定リスト.Add(i認定)
    End Sub
    ''' <summary>
    ''' 負担額減額認定　利用者(負担額減額認定あり)がサービス利用した日が対象化判定します。
    ''' </summary>
    ''' <param name="i減額認定テーブル">対象利用者の減額認定情報テーブル</param>
    ''' <param name="iサービス種類">サービス種類 enSSより</param>
    ''' <param name="i対象日">サービス利用日、表示日、事業所適用期間内判定も済</param>
    ''' <param name="o判定リスト">False=対象外</param>
    ''' <remarks></remarks>
    Public Shared Sub Get減額認定対象判定リスト(ByRef i減額認定テーブル As List(Of c請求_負担額減額), ByVal iサービス種類 As Integer, ByVal i対象日 As DateTime, ByRef o判定リスト() As Boolean)
        ' Only the first three list entries are examined, slot i for entry i, so o判定リスト needs at
        ' least three elements. Slots without an entry stay False.
        For i減額対象日 As Integer = 0 To 2
            '初期化
            o判定リスト(i減額対象日) = False
            If 0 < i減額認定テーブル.Count And i減額対象日 < i減額認定テーブル.Count Then
                Dim i減額認定 As c請求_負担額減額 = i減額認定テーブル(i減額対象日)
                If i減額認定.減額対象_サービス種類リスト(iサービス種類) Then
                    '有効期間の開始日と終了日は、おのおの対象日の初日と月末でしきっているので前回していしたような 抜けは起きない
                    If i減額認定.有効期間_開始 <= fc.d日付関係.西暦YMD_Date(i対象日) And fc.d日付関係.西暦YMD_Date(i対象日) <= i減額認定.有効期間_終了 Then
                        o判定リスト(i減額対象日) = True
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' 負担額減額認定　による（国保など）利用者設定負担率を負担額減額認定告知書に記載されている軽減密に変更
    ''' </summary>
    ''' <param name="i減額認定テーブル"></param>
    ''' <param name="i対象日"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get負担額減額認定による変更された保険給付率(ByRef i減額認定テーブル As List(Of c請求_負担額減額), ByVal i対象日 As DateTime) As Double
        For Each c As c請求_負担額減額 In i減額認定テーブル
            If c Is Nothing Then Continue For

            With c
                ' The first type "3" entry in list order whose period covers the date and whose
                ' payment method contains 国保 wins.
                If "3" = Mid(.制度, 1, 1) Then      ''2013/06/25 COMMENT 「3」：負担額軽減　「1」：割合軽減
                    If .有効期間_開始 <= fc.d日付関係.西暦YMD_Date(i対象日) AndAlso fc.d日付関係.西暦YMD_Date(i対象日) <= .有効期間_終了 AndAlso InStr(.助成費の支給方法, "国保") > 0 Then
                        Return .率
                    End If
                End If
            End With
        Next

        ' Callers must treat -1 as no matching rate.
        Return -1               '一致する認定がなかった。
    End Function
    ''' <summary>
    ''' 　　利用者負担額の要素から　Nothing(nIs登録なし)を返すことがあるのでNothingチェックの必要あり。
    ''' </summary>
    ''' <param name="i減額認定テーブル"></param>
    ''' <param name="i対象日"></param>
    ''' <param name="is国保連請求などの月全体が対象">初日具体的日付が対象日でなくてもtrue</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get社会福祉法人確認証(ByRef i減額認定テーブル As List(Of c請求_負担額減額), ByVal i対象日 As DateTime, ByVal iサービス種類 As String, ByVal is国保連請求などの月全体が対象 As Boolean) As c請求_負担額減額
        For Each c社会減額 As c請求_負担額減額 In i減額認定テーブル
            If c社会減額 Is Nothing Then Continue For
            With c社会減額
                Dim is対象 As Boolean = False
                ' In whole-month mode, any date in the same year and month as the clipped start
                ' qualifies. Otherwise the date must fall within the clipped range.
                If is国保連請求などの月全体が対象 Then
                    If fc.d日付関係.西暦YM_Int(.m対象年月内での開始日) = fc.d日付関係.西暦YM_Int(i対象日) Then is対象 = True
                Else
                    If .m対象年月内での開始日 <= fc.d日付関係.西暦YMD_Date(i対象日) AndAlso fc.d日付関係.西暦YMD_Date(i対象日) <= .m対象年月内での終了日 Then is対象 = True
                End If
                If "2" = Mid(.制度, 1, 1) Then  ''2013/06/25 COMMENT 「2」：社福　「1」：割合軽減　「3」：負担額軽減
                    If is対象 Then
                        ' An empty service type skips the per-service check.
                        If "" = iサービス種類 OrElse .減額対象_サービス種類リスト(iサービス種類) Then
                            Return c社会減額
                        End If
                    End If
                End If
            End With
        Next
        ' With no match, a new blank instance is returned rather than Nothing; its 制度 is empty.
        Return New c請求_負担額減額
    End Function
#Region "小数点以下の調整方法の列挙体"
    ''' <summary>
    ''' The two values matched by _p小数点以下調整値; other stored values give 0.
    ''' </summary>
    Public Enum en小数点以下の処理
        サービスごとの切り捨て = 2
        不足分を第1項目に反映 = 3
    End Enum
#End Region
#Region "負担額軽減認定書の軽減額の算定方法の列挙体"
    Public Enum en制度3_軽減額の算定方法
        不明 = 0
        費用総額から = 1
        利用者負担額から = 2
    End Enum
#End Region
End Class
#Region "利用者別請求額情報Class"

#End Region
