' Collects one care recipient's insurance-certificate data for a billing month. The data goes into
' day arrays indexed 1 to 31, and into month-end and month-maximum snapshot fields. Make保険証情報
' receives one certification record and the object by reference. Repeated calls on the same object
' merge more records into it. After each call, the mid-month change flags are rebuilt from the
' whole day array. The remaining members read those arrays and flags to do four things: classify
' the month-end care level, decide whether a service kind needs proration, find the day range to
' prorate, and tell whether an office is the company's own.
Imports FCLib

''' <summary>
''' Index 0 of each day array is unused. Slots 1 to 31 hold the value for that day of the month, and
''' an empty string means no call has filled that day.
''' </summary>
Public Class c請求_保険証情報
    ''' <summary>
    ''' ***元データ
    ''' その月の日にちの要介護度
    ''' </summary>
    Public 要介護リスト(31) As String
    ''' <summary>
    ''' ***元データ
    ''' </summary>
    Public 居宅サービス計画_事業所番号リスト(31) As String
    ''' <summary>
    ''' ***元データ
    ''' </summary>
    Public 居宅サービス計画_事業所名リスト(31) As String
    ''' <summary>
    ''' ***元データ
    ''' </summary>
    Public 居宅サービス計画_事業所担当者リスト(31) As String
    ''' <summary>
    ''' ***元データ
    ''' </summary>
    Public 包括支援センター_FK_事業所番号リスト(31) As String
    ''' <summary>
    ''' ***元データ
    ''' </summary>
    Public 包括支援センター_事業所名リスト(31) As String
    ''' <summary>
    ''' ***元データ
    ''' </summary>
    Public 包括支援センター_専門員番号リスト(31) As String

    '<<将来的に全ての中で、これらの値を使用して下さい>>
    ''' <summary>
    ''' 要試査
    ''' </summary>
    Public 種類別制限給付サービス種類1 As Integer = 0
    ''' <summary>
    ''' 要試査
    ''' </summary>
    Public 種類別制限給付単位数1 As Integer = 0
    ''' <summary>
    ''' 要試査
    ''' </summary>
    Public 種類別制限給付サービス種類2 As Integer = 0
    ''' <summary>
    ''' 要試査
    ''' </summary>
    Public 種類別制限給付単位数2 As Integer = 0
    ''' <summary>
    ''' 要試査
    ''' </summary>
    Public 種類別制限給付サービス種類3 As Integer = 0
    ''' <summary>
    ''' 要試査
    ''' </summary>
    Public 種類別制限給付単位数3 As Integer = 0
    '<<将来的に全ての中で、これらの値を使用して下さい>>

    ''' <summary>
    ''' 2　認定有効期間（開始）
    ''' </summary>
    ''' <remarks>
    ''' 表示・印刷には①は一切使用しない。<br/>
    ''' ②も使用しない。<br/>
    ''' 月末の印刷用_認定有効期間_終了を使用する
    ''' </remarks>
    Public 認定有効期間_開始 As Date = Nothing
    ''' <summary>
    ''' 3　認定有効期間（終了）
    ''' </summary>
    ''' <remarks>
    ''' 表示・印刷には①は一切使用しない。<br/>
    ''' ②も使用しない。<br/>
    ''' 月末の印刷用_認定有効期間_終了を使用する
    ''' </remarks>
    Public 認定有効期間_終了 As Date = Nothing
    ''' <summary>月末にて表示用</summary>
    Public 月末の印刷用_認定有効期間_開始 As Date = Nothing
    ''' <summary>月末にて表示用</summary>
    Public 月末の印刷用_認定有効期間_終了 As Date = Nothing
    ''' <summary>月内で最高の期間　開始</summary>
    Public 月内_最高印刷用_認定有効期間_開始 As Date = Nothing
    ''' <summary>月内で最高の期間　終了</summary>
    Public 月内_最高印刷用_認定有効期間_終了 As Date = Nothing

    ''' <summary>
    ''' 自月で最高の支給限度額
    ''' </summary>
    ''' <remarks></remarks>
    Public 月内_最高支給限度額 As Integer = 0
    ''' <summary>
    ''' 自月で最高となる時の要介護度
    ''' </summary>
    ''' <remarks></remarks>
    Public 月内_最高要介護度 As String = ""

    ''' <summary>
    ''' 最終日の要介護度
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の要介護度 As String = ""

    ''' <summary>
    ''' 最終日の事業所番号
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_事業所番号 As String = ""
    ''' <summary>
    ''' 最終日の事業所名
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_事業所名 As String = ""
    ''' <summary>
    ''' 最終日の担当者
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_事業所担当者名 As String = ""
    ''' <summary>
    ''' 最終日の届出年月日
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_届出年月日 As Date = Nothing
    ''' <summary>
    ''' 最終日の地域単価=10.0～*.0
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_地域単価 As Integer = 0
    ''' <summary>
    ''' 最終日の＜介護職員処遇改善体制加算＞
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_集中減算区分 As String = ""
    ''' <summary>
    ''' 最終日の＜介護職員処遇改善体制加算＞
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_中山間事業所加算区分 As String = ""
    ''' <summary>
    ''' 最終日の＜介護職員処遇改善体制加算＞
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_特定事業所加算区分 As String = ""
    ''' <summary>
    ''' 最終日の＜介護職員処遇改善体制加算Ⅳ＞
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の居宅サービス計画_特定事業所加算Ⅳ区分 As String = ""

    ''' <summary>
    ''' 最終日の包括センター
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の包括支援センター_FK_事業所番号 As String = ""
    ''' <summary>
    ''' 最終日の包括センター
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の包括支援センター_事業所番号 As String = ""
    ''' <summary>
    ''' 最終日の包括センター
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の包括支援センター_事業所名 As String = ""
    ''' <summary>
    ''' 最終日の包括センター
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の包括支援センター_事業所担当者名 As String = ""
    ''' <summary>
    ''' 最終日の包括センター
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の包括支援センター_専門員番号 As String = ""
    ''' <summary>
    ''' 最終日の包括センター
    ''' </summary>
    ''' <remarks></remarks>
    Public 月末の包括支援センター_地域単価 As Integer = 0

    ''' <summary>
    ''' 3　保険者番号
    ''' </summary>
    Public 保険者番号 As String = ""
    ''' <summary>
    ''' 1　被保険者番号
    ''' </summary>
    ''' <remarks></remarks>
    Public 被保険者番号 As String = ""
    ''' <summary>
    ''' 13　負担割合
    ''' </summary>
    Public 制限給付率 As Integer = 0

    ''' <summary>
    ''' 申請区分
    ''' </summary>
    ''' <remarks></remarks>
    Public 申請区分 As String = ""
    Public Function Get申請区分名称() As String
        ' Drops the first two characters and returns the rest, so a value of two characters or
        ' fewer yields an empty string.
        Return Mid(申請区分, 3)
    End Function
    Public Function Get申請区分名称With請求対象外(is請求対象外 As Boolean) As String
        Dim ret As String = ""
        ret = Get申請区分名称()
        Dim sinseiKubun As cCashHokensyo.SinseiKubunEnum
        sinseiKubun = cCashHokensyo.GetSinseiKubunEnum(申請区分)
        Select Case sinseiKubun
            ' For the two certification enum values, the fixed labels replace the trimmed name;
            ' every other value keeps the text from Get申請区分名称.
            Case cCashHokensyo.SinseiKubunEnum.認定新規, cCashHokensyo.SinseiKubunEnum.認定継続
                ret = If(sinseiKubun = cCashHokensyo.SinseiKubunEnum.認定新規, "認定新規", "認定継続")
        End Select
        ' The suffix is added when the caller flags the record or when the enum value is その他, so
        ' it can appear on either label.
        If is請求対象外 OrElse (sinseiKubun = cCashHokensyo.SinseiKubunEnum.その他) Then
            ret += "（請求対象外）"
        End If
        Return ret
    End Function

    Public ReadOnly Property Is予防() As Boolean
        Get
            ' Mid returns a shorter string for short input, so a blank or shorter level compares
            ' unequal and gives False.
            Return Mid(月末の要介護度, 1, 3) = "要支援"
        End Get
    End Property
    Public ReadOnly Property Is事業対象者() As Boolean
        Get
            Return Mid(月末の要介護度, 1, 5) = "事業対象者"
        End Get
    End Property
    Public ReadOnly Property Is予防Or事業() As Boolean
        Get
            Return Is予防 OrElse Is事業対象者
        End Get
    End Property
    Public ReadOnly Property Is居宅() As Boolean
        Get
            ' Is居宅 is True only when the month-end level is non-empty and is neither 要支援 nor
            ' 事業対象者, so any other text (for example 要介護３) counts as 居宅.
            Return Not (月末の要介護度 = "" OrElse Is予防 OrElse Is事業対象者)
        End Get
    End Property

    Public Enum 保険証開始状態
        通月
        月途中開始
        月途中区変
        なし
    End Enum
    Public ReadOnly Property _保険証開始状態() As 保険証開始状態
        Get
            ' The branch order decides the result. A 居宅↔予防 change while day 1 already has a level
            ' returns 通月 before the mid-month start test is reached; 予防_予防 and 居宅_居宅 changes are
            ' not considered here at all.
            If ((Is月途中_居宅_予防 = True Or Is月途中_予防_居宅 = True) And (要介護リスト(1) <> "")) Then
                '通月状態なのに、日付_01日にて、区分変更がある場合
                Return 保険証開始状態.通月
            ElseIf (月末の要介護度 <> "") And (要介護リスト(1) = "") Then
                '月内に自月の保険情報がはじめて登録されたとき（最初の認定日の日）
                Return 保険証開始状態.月途中開始
            ElseIf (Is月途中_居宅_予防 Or Is月途中_予防_居宅) Then
                ' Reached only when day 1 is empty and 月末の要介護度 is also empty while a 居宅↔予防 flag is
                ' set.
                Return 保険証開始状態.月途中区変
            Else
                Return 保険証開始状態.なし
            End If
        End Get
    End Property

    ''' <summary>
    ''' 通常
    ''' </summary>
    ''' <remarks></remarks>
    Public 月途中_変更日 As Integer = 0
    ''' <summary>
    ''' 要試査
    ''' </summary>
    ''' <remarks></remarks>
    Public 月途中_変更日_2回以上のときの月初に近い日 As Integer = 0

    ''' <summary>
    ''' 自社のケアプランをお持ちの利用者であること
    ''' </summary>
    Public Is自社の利用者 As Boolean = False

    ''' <summary>
    ''' Gives every slot, including index 0, an empty string so that later comparisons and Mid calls
    ''' see "" instead of Nothing.
    ''' </summary>
    Public Sub New()
        Dim d As Integer
        For d = 0 To 要介護リスト.Length - 1
            要介護リスト(d) = ""
            居宅サービス計画_事業所番号リスト(d) = ""
            居宅サービス計画_事業所名リスト(d) = ""
            居宅サービス計画_事業所担当者リスト(d) = ""
            包括支援センター_FK_事業所番号リスト(d) = ""
            包括支援センター_事業所名リスト(d) = ""
            包括支援センター_専門員番号リスト(d) = ""
        Next
    End Sub

    ''' <summary>
    ''' Merges one certification record into the object. It clamps the record to the month and
    ''' narrows it to the service window, then fills the day slots it covers. It raises the month
    ''' maximum when a higher or equal limit appears, writes the month-end snapshot when the record
    ''' reaches the service end, and finally rebuilds the change flags from every filled day.
    ''' </summary>
    Public Shared Sub Make保険証情報(ByRef io保険証情報 As c請求_保険証情報, ByVal i対象年月 As Date,
                                  ByVal i開始年月日 As Date, ByVal i終了年月日 As Date, ByVal i保険者番号 As String, ByVal i被保険者番号 As String,
                                  ByVal i要介護度 As String, ByVal is自社の利用者 As Boolean,
                                  ByVal iサービス計画書_事業所番号 As String, ByVal iサービス計画書_事業所名 As String, ByVal iサービス計画書_事業所_担当者名 As String,
                                  ByVal iサービス計画書_事業所_届出年月日 As Date, ByVal iサービス計画書_事業所_地域単価 As Integer,
                                  ByVal iサービス計画書_事業所_特定事業所加算区分 As String,
                                  ByVal iサービス計画書_事業所_特定事業所加算Ⅳ区分 As String,
                                  ByVal iサービス計画書_事業所_中山間事業所加算区分 As String,
                                  ByVal iサービス計画書_事業所_集中減算区分 As String, ByVal i包括支援センター_事業所番号 As String, ByVal i包括支援センター_事業所名 As String, ByVal i包括支援センター_専門員番号 As String,
                                  ByVal i包括支援センター_地域単価 As Integer,
                                  ByVal i種類別制限給付サービス種類1 As Integer, ByVal i種類別制限給付単位数1 As Integer, ByVal i種類別制限給付サービス種類2 As Integer, ByVal i種類別制限給付単位数2 As Integer, ByVal i種類別制限給付サービス種類3 As Integer, ByVal i種類別制限給付単位数3 As Integer,
                                  ByVal i制限給付率 As Integer, ByVal i申請区分 As String,
                                  ByVal is別表印刷時で償還払い判断用 As Boolean,
                                  ByVal iサービス開始年月日 As Date, ByVal iサービス中止年月日 As Date,
                                  ByVal i保険者番号が異なるときの認定の開始年月日 As Date, ByVal i保険者番号が異なるときの認定の終了年月日 As Date,
                                  Optional ByVal i表示印刷用_有効開始年月日 As Date = #12:00:00 AM#, Optional ByVal i表示印刷用_有効終了年月日 As Date = #12:00:00 AM#
                                  )
        Dim i As Integer

        ' Because the parameter is ByRef, a new instance created here is returned to the caller.
        If io保険証情報 Is Nothing Then
            io保険証情報 = New c請求_保険証情報
        End If
        ' The dates for the differing insurer number take priority for display. Otherwise, an
        ' unspecified optional display date falls back to the record's own certification date.
        If mAdo.isNullDate(i保険者番号が異なるときの認定の開始年月日) = False Then
            i表示印刷用_有効開始年月日 = i保険者番号が異なるときの認定の開始年月日
        Else
            If (mAdo.isNullDate(i表示印刷用_有効開始年月日) = True) Then
                i表示印刷用_有効開始年月日 = i開始年月日
            End If
        End If
        If mAdo.isNullDate(i保険者番号が異なるときの認定の終了年月日) = False Then
            i表示印刷用_有効終了年月日 = i保険者番号が異なるときの認定の終了年月日
        Else
            If (mAdo.isNullDate(i表示印刷用_有効終了年月日) = True) Then
                i表示印刷用_有効終了年月日 = i終了年月日
            End If
        End If

        Dim io As c請求_保険証情報
        Dim 開始年月日 As Date
        Dim 終了年月日 As Date
        Dim 今月初め As Date
        Dim 今月未 As Date
        Dim 介護開始日時 As Date
        Dim 介護終了日時 As Date
        Dim d As Date
        Dim id As Integer
        Dim 支給限度額 As Integer
        With io保険証情報
            io = io保険証情報
            今月初め = fc.d日付関係.月初(i対象年月)
            今月未 = fc.d日付関係.月末(今月初め)
            開始年月日 = i開始年月日
            終了年月日 = i終了年月日

            ' Set before the early exits, so a record outside the month still updates this flag.
            io.Is自社の利用者 = is自社の利用者

            '表示・印刷には①は一切使用しない。
            If (今月初め > 終了年月日) Then
                ' The certification ended before this month, so no day slot is touched.
                Exit Sub
            End If

            '表示・印刷には①は一切使用しない。
            '表示・印刷には②は使用しない。
            If (開始年月日 > 今月未) Then
                ' The certification starts after this month, so again nothing is filled.
                Exit Sub
            End If

            ' Clamp to the month. For example, a certification from the 10th of last month to the
            ' 20th of this month becomes day 1 to day 20.
            If 開始年月日 < 今月初め Then 開始年月日 = 今月初め
            If 終了年月日 > 今月未 Then 終了年月日 = 今月未

            'サービスの場合
            介護開始日時 = iサービス開始年月日
            介護終了日時 = iサービス中止年月日
            ' A missing service start, or one before the month, is treated as the first day of the
            ' month.
            If FCLib.mAdo.isNullDate(介護開始日時) OrElse 今月初め > 介護開始日時 Then 介護開始日時 = 今月初め
            ' A service stop date earlier than i対象年月 is replaced by the clamped certification end
            ' before the month-end check on the next line.
            If iサービス中止年月日 < i対象年月 Then 介護終了日時 = 終了年月日
            If FCLib.mAdo.isNullDate(介護終了日時) OrElse 今月未 < 介護終了日時 Then 介護終了日時 = 今月未

            ' The service window narrows the range only when its boundary lies strictly inside it.
            ' For example, certification 1–31 with service starting on the 10th gives 10–31.
            If (開始年月日 < 介護開始日時) And (介護開始日時 < 終了年月日) Then 開始年月日 = 介護開始日時
            If (開始年月日 < 介護終了日時) And (介護終了日時 < 終了年月日) Then 終了年月日 = 介護終了日時

            ' If the range matches the service window exactly, there is no mid-month change;
            ' otherwise 月途中_変更日 records where they differ.
            If 介護開始日時 = 開始年月日 And 介護終了日時 = 終了年月日 Then
                .Is月途中_居宅_居宅 = False
                .Is月途中_居宅_予防 = False
                .Is月途中_予防_居宅 = False
                .Is月途中_予防_予防 = False
                .Is月途中_自他小規模 = False
                .月途中_変更日 = 0
            Else


                If 開始年月日 <> 介護開始日時 Then
                    .月途中_変更日 = fc.d日付関係.日付D_Int(開始年月日)
                ElseIf 終了年月日 <> 介護終了日時 Then
                    ' When only the end differs, the change day is the day after the end. For
                    ' example, an end on the 14th gives 15; DateSerial rolls day 32 into the next
                    ' month, which yields 1.
                    .月途中_変更日 = fc.d日付関係.日付D_Int(DateSerial(fc.d日付関係.西暦Y_Int(終了年月日), fc.d日付関係.西暦M_Int(終了年月日), fc.d日付関係.日付D_Int(終了年月日) + 1))
                End If
            End If

            ' Each iteration writes one day slot, so a later call covering the same day overwrites
            ' an earlier one.
            d = 開始年月日
            While d <= 終了年月日
                id = fc.d日付関係.日付D_Int(d)


                '=================================================================================
                io.要介護リスト(id) = i要介護度 '.要介護度


                支給限度額 = 請求Utility.Get支給限度額(fc.d日付関係.西暦YM_Int(今月初め), i要介護度)
                ' Using >= lets a later day or record with an equal limit take over the maximum.
                ' The inner test keeps 事業対象者 from being replaced by 要支援１ even when the limit is
                ' equal or higher.
                If 支給限度額 >= io.月内_最高支給限度額 Then
                    If Not (io.月内_最高要介護度 = "事業対象者" And i要介護度 = "要支援１") Then
                        io.月内_最高支給限度額 = 支給限度額
                        io.月内_最高要介護度 = i要介護度 '.要介護度
                        io.月内_最高印刷用_認定有効期間_開始 = i表示印刷用_有効開始年月日
                        io.月内_最高印刷用_認定有効期間_終了 = i表示印刷用_有効終了年月日
                    End If
                End If


                '=================================================================================
                io.居宅サービス計画_事業所番号リスト(id) = iサービス計画書_事業所番号
                io.居宅サービス計画_事業所名リスト(id) = iサービス計画書_事業所名
                io.居宅サービス計画_事業所担当者リスト(id) = iサービス計画書_事業所_担当者名
                io.包括支援センター_FK_事業所番号リスト(id) = i包括支援センター_事業所番号
                io.包括支援センター_事業所名リスト(id) = i包括支援センター_事業所名
                io.包括支援センター_専門員番号リスト(id) = i包括支援センター_専門員番号


                ' DateSerial rolls past the last day into the next month, which exceeds 終了年月日 and
                ' ends the loop.
                d = DateSerial(fc.d日付関係.西暦Y_Int(d), fc.d日付関係.西暦M_Int(d), id + 1)
                ' The next day reaches 介護終了日時 only on the last one or two days before the service
                ' end. A record whose days stop earlier therefore leaves the month-end fields
                ' unchanged, and only a record running up to the service end sets them.
                If (d >= 介護終了日時) Then

                    io.種類別制限給付サービス種類1 = i種類別制限給付サービス種類1
                    io.種類別制限給付単位数1 = i種類別制限給付単位数1
                    ' A kind whose unit count is 0 is cleared to 0, so a kind is kept only
                    ' together with a non-zero unit count.
                    If 0 = io.種類別制限給付単位数1 Then io.種類別制限給付サービス種類1 = 0
                    io.種類別制限給付サービス種類2 = i種類別制限給付サービス種類2
                    io.種類別制限給付単位数2 = i種類別制限給付単位数2
                    If 0 = io.種類別制限給付単位数2 Then io.種類別制限給付サービス種類2 = 0
                    io.種類別制限給付サービス種類3 = i種類別制限給付サービス種類3
                    io.種類別制限給付単位数3 = i種類別制限給付単位数3
                    If 0 = io.種類別制限給付単位数3 Then io.種類別制限給付サービス種類3 = 0

                    ' These hold the unclamped dates as passed in, not the month-clamped ones used
                    ' for the day loop.
                    io.認定有効期間_開始 = i開始年月日
                    io.認定有効期間_終了 = i終了年月日

                    io.月末の印刷用_認定有効期間_開始 = i表示印刷用_有効開始年月日
                    io.月末の印刷用_認定有効期間_終了 = i表示印刷用_有効終了年月日
                    io.月末の要介護度 = i要介護度 '.要介護度

                    io.月末の居宅サービス計画_事業所番号 = iサービス計画書_事業所番号
                    io.月末の居宅サービス計画_事業所名 = iサービス計画書_事業所名
                    io.月末の居宅サービス計画_事業所担当者名 = iサービス計画書_事業所_担当者名
                    io.月末の居宅サービス計画_届出年月日 = iサービス計画書_事業所_届出年月日
                    io.月末の居宅サービス計画_特定事業所加算区分 = iサービス計画書_事業所_特定事業所加算区分
                    io.月末の居宅サービス計画_特定事業所加算Ⅳ区分 = iサービス計画書_事業所_特定事業所加算Ⅳ区分
                    io.月末の居宅サービス計画_中山間事業所加算区分 = iサービス計画書_事業所_中山間事業所加算区分
                    io.月末の居宅サービス計画_集中減算区分 = iサービス計画書_事業所_集中減算区分

                    io.月末の包括支援センター_FK_事業所番号 = i包括支援センター_事業所番号
                    ' The FK key is kept as given, while the office number is read from the cached
                    ' record found by that key.
                    Dim 包括 As cCashJigyosyo
                    包括 = mCashManager.Get_サービス事業所情報_PK_Key(i包括支援センター_事業所番号)
                    io.月末の包括支援センター_事業所番号 = 包括.事業所番号
                    io.月末の包括支援センター_事業所名 = i包括支援センター_事業所名
                    io.月末の包括支援センター_専門員番号 = i包括支援センター_専門員番号

                    io.保険者番号 = i保険者番号
                    io.被保険者番号 = i被保険者番号
                    io.申請区分 = i申請区分
                    io.制限給付率 = i制限給付率
                    ' A rate of 0 becomes 90, or stays 0 when the insured number starts with "H";
                    ' a negative rate becomes 0; a positive rate is kept as given.
                    If io.制限給付率 = 0 Then
                        If Mid(io.被保険者番号, 1, 1) = "H" Then
                            io.制限給付率 = 0
                        Else
                            io.制限給付率 = 90
                        End If
                    ElseIf io.制限給付率 < 0 Then
                        io.制限給付率 = 0
                    End If

                    ' Only ever set to True here, so once any call passes the flag it stays set on
                    ' the object.
                    If is別表印刷時で償還払い判断用 Then
                        io.Is償還払い = True
                    End If


                End If
            End While

            With io
                ' All flags are cleared and rebuilt from the whole day array, which includes days
                ' filled by earlier calls.
                .Is月途中_予防_予防 = False
                .Is月途中_予防_居宅 = False
                .Is月途中_居宅_予防 = False
                .Is月途中_居宅_居宅 = False
                .Is月途中_事業_予防 = False
                .Is月途中_事業_居宅 = False
                .Is月途中_自他小規模 = False

                Dim 変更元要介護度 As String = ""
                ' Takes the first filled day's level, finds the first later day with a different
                ' filled level, and classifies that single change by substring. A change into
                ' 事業対象者 matches no branch, so no flag is set, but the scan still stops there.
                For i = 1 To 31
                    If 変更元要介護度 = "" Then
                        If .要介護リスト(i) <> "" Then
                            変更元要介護度 = .要介護リスト(i)
                        End If
                    Else
                        If .要介護リスト(i) <> "" AndAlso 変更元要介護度 <> .要介護リスト(i) Then
                            ' "要支援" contains "支援" and "事業対象者" does not, so a change from 事業対象者
                            ' reaches only the last two branches.
                            If InStr(変更元要介護度, "支援") > 0 AndAlso InStr(.要介護リスト(i), "支援") > 0 Then
                                .Is月途中_予防_予防 = True
                            ElseIf InStr(変更元要介護度, "支援") > 0 AndAlso InStr(.要介護リスト(i), "要介護") > 0 Then
                                .Is月途中_予防_居宅 = True
                            ElseIf InStr(変更元要介護度, "要介護") > 0 AndAlso InStr(.要介護リスト(i), "支援") > 0 Then
                                .Is月途中_居宅_予防 = True
                            ElseIf InStr(変更元要介護度, "要介護") > 0 AndAlso InStr(.要介護リスト(i), "要介護") > 0 Then
                                .Is月途中_居宅_居宅 = True
                            ElseIf (InStr(変更元要介護度, "事業対象者") > 0 AndAlso InStr(.要介護リスト(i), "支援") > 0) Then
                                .Is月途中_事業_予防 = True
                            ElseIf (InStr(変更元要介護度, "事業対象者") > 0 AndAlso InStr(.要介護リスト(i), "要介護") > 0) Then
                                .Is月途中_事業_居宅 = True
                            End If
                            Exit For
                        End If
                    End If
                Next

                ' 変更元要介護度 is not cleared after the first pass. This pass therefore compares
                ' against the same first level and stops on the same change day found above.
                For i = 1 To 31
                    If 変更元要介護度 = "" Then
                        If .要介護リスト(i) <> "" Then
                            変更元要介護度 = .要介護リスト(i)
                        End If
                    Else
                        If .要介護リスト(i) <> "" AndAlso 変更元要介護度 <> .要介護リスト(i) Then
                            ' If the change day is the service start day in the month of 開始年月日,
                            ' that day becomes the change day. Otherwise the day is recorded as a
                            ' second change only when an earlier one already exists and differs
                            ' from it.
                            If iサービス開始年月日 = fc.d日付関係.西暦YMD_Date日指定(開始年月日, i) Then
                                .月途中_変更日 = i
                            Else

                                If (.月途中_変更日 > 0) AndAlso (.月途中_変更日 <> i) Then .月途中_変更日_2回以上のときの月初に近い日 = i
                            End If
                            Exit For
                        End If
                    End If
                Next
            End With

        End With
    End Sub

    ''' <summary>
    ''' Default property, so it can be read as obj(syurui). Only the first two characters of the
    ''' kind are compared.
    ''' </summary>
    Default Public ReadOnly Property Is月途中の区分変更による日割が必要(ByVal syurui As String, Optional ByVal is夜間訪問_月単位区分 As Boolean = False) As Boolean
        Get
            syurui = Mid(syurui, 1, 2)

            ' For "71" with the month-unit flag, only a change between 居宅 and 予防 counts. "71"
            ' without the flag falls through to False.
            If syurui = "71" AndAlso is夜間訪問_月単位区分 Then
                If Is月途中_居宅_予防 OrElse Is月途中_予防_居宅 Then
                    Return True
                Else
                    Return False
                End If
            ElseIf (syurui = "61" OrElse syurui = "65" OrElse
             syurui = "66" OrElse
             syurui = "73" OrElse syurui = "75") AndAlso
             (
          (Is月途中_居宅_居宅 AndAlso (syurui = "73" OrElse syurui = "75")) OrElse
          Is月途中_居宅_予防 OrElse
          Is月途中_予防_居宅 OrElse
          Is月途中_予防_予防
         ) Then
                ' For example, "7311" with only 居宅_居宅 set returns True, but "6111" with only 居宅_居宅
                ' set returns False.
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public Sub Get日割_範囲日付(ByVal i対象日付 As Date,
                                ByVal i要介護度 As String, ByVal is完全一致 As Boolean,
                                ByRef o日割_開始日 As Integer, ByRef o日割_終了日 As Integer,
                                ByVal iFK_事業所 As String, ByVal iサービス種類 As Integer, ByRef i月間DBリスト As List(Of c月間DB_データ))
        ' Formats the kind as two digits (5 becomes "05") and delegates to the String overload.
        Get日割_範囲日付(i対象日付, i要介護度, is完全一致, o日割_開始日, o日割_終了日, iFK_事業所, Format(iサービス種類, "00"), i月間DBリスト)
    End Sub
    ''' <summary>
    ''' Finds the run of days around i対象日付 with the same level and the same office. The search
    ''' expands backward and then forward from that day while both match.
    ''' </summary>
    Public Sub Get日割_範囲日付(ByVal i対象日付 As Date,
                                ByVal i要介護度 As String, ByVal is完全一致 As Boolean,
                                ByRef o日割_開始日 As Integer, ByRef o日割_終了日 As Integer,
                                ByVal iFK_事業所 As String, ByVal iサービス種類 As String, ByRef i月間DBリスト As List(Of c月間DB_データ))
        iサービス種類 = Mid(iサービス種類, 1, 2)

        Dim is事業所 = New String(31) {}

        Dim bi As Integer
        Dim ie As Integer

        Dim i As Integer
        Dim jigyosyo As String
        Dim d As c月間DB_データ

        ' Maps each row's start day to its office for rows of the requested kind. A later row on
        ' the same day overwrites an earlier one.
        For Each d In i月間DBリスト
            i = fc.d日付関係.日付D_Int(d.サービス開始日時)
            If iサービス種類 = Mid(d.対象_サービス種類, 1, 2) Then
                is事業所(i) = d.FK_サービス事業所
            End If
        Next d


        o日割_開始日 = fc.d日付関係.日付D_Int(i対象日付)
        ' The target day itself is tested first. If it fails, the start stays at the target day.
        For bi = fc.d日付関係.日付D_Int(i対象日付) To 1 Step -1
            jigyosyo = is事業所(bi)
            ' A day with no matching row is treated as belonging to iFK_事業所, so only a day
            ' assigned to another office breaks the run.
            If jigyosyo = "" Then jigyosyo = iFK_事業所
            ' When is完全一致 is False, both loops stop immediately and the range is the target day
            ' alone.
            If is完全一致 And 要介護リスト(bi) = i要介護度 And iFK_事業所 = jigyosyo Then
                o日割_開始日 = bi
            Else
                Exit For
            End If
        Next

        o日割_終了日 = fc.d日付関係.日付D_Int(i対象日付)
        ' Example: levels 要介護１ on days 1–9 and 要介護２ on days 10–31, target day 15, level 要介護２, no
        ' rows: the result is start 10 and end 31.
        For ie = fc.d日付関係.日付D_Int(i対象日付) + 1 To 31
            jigyosyo = is事業所(ie)
            If jigyosyo = "" Then jigyosyo = iFK_事業所
            If is完全一致 And 要介護リスト(ie) = i要介護度 And iFK_事業所 = jigyosyo Then
                o日割_終了日 = ie
            Else
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' 対象_居宅_居宅
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_居宅_居宅 As Boolean = False
    ''' <summary>
    ''' 対象_居宅_予防
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_居宅_予防 As Boolean = False
    ''' <summary>
    ''' 対象_予防_居宅
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_予防_居宅 As Boolean = False
    ''' <summary>
    ''' 対象_予防_予防
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_予防_予防 As Boolean = False
    ''' <summary>
    ''' 対象_事業_予防
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_事業_予防 As Boolean = False
    ''' <summary>
    ''' 対象_事業_居宅）
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_事業_居宅 As Boolean = False
    ''' <summary>
    ''' 対象_自他小規模)
    ''' </summary>
    ''' <remarks></remarks>
    Public Is月途中_自他小規模 As Boolean

    ''' <summary>
    ''' 自月内にて複数の「地域密着型プランの設定」を
    ''' 予防_地域密着型プランの設定_対象者_円グラフ において設定していた場合、
    ''' 最終値を予防_地域密着型プランの設定_対象者_円グラフ_確定とする。
    ''' </summary>
    ''' <remarks></remarks>
    Public 月内_居宅支援事業所マップ() As String = New String(31) {}
    ''' <summary>
    ''' 自月内にて、自社の「地域密着型プランの設定」を
    ''' </summary>
    ''' <remarks></remarks>
    Public 月内_自社の居宅支援事業所マップ() As Boolean = New Boolean(31) {}
    ''' <summary>
    ''' 月内_自社の居宅支援事業所_切替り日付1
    ''' </summary>
    ''' <remarks></remarks>
    Public 月内_居宅支援事業所_切替り日付1 As Integer
    ''' <summary>
    ''' 月内_自社の居宅支援事業所_切替り日付2
    ''' </summary>
    ''' <remarks></remarks>
    Public 月内_居宅支援事業所_切替り日付2 As Integer

    Public Is償還払い As Boolean

    ''' <summary>
    ''' 指定日は自社の居宅支援事業所かどうか
    ''' </summary>
    ''' <param name="i指定日">指定日  |      |      |      |</param>
    ''' <value>日割計算後のデータ | ex.   |   ×  |   ×  |   ○  |   ○  |   ○  |   ○  |   ○  |   ○  |   ○  |   ×  |   ○  |   ○ | ...</value>
    ''' <returns>指定日は自社の居宅支援事業所かどうか</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property _Is指定日は自社の居宅支援事業所(i指定日 As Integer) As Boolean
        Get
            ' Reads that day's office number and level, so both maps must already be filled for
            ' the day.
            Return Is自社の居宅支援事業所(月内_居宅支援事業所マップ(i指定日), 要介護リスト(i指定日))
        End Get
    End Property
    ''' <summary>
    ''' Looks up the office number under the support kind implied by the level. If nothing is found,
    ''' it retries under combined-service kinds. It then compares the found number with the
    ''' company's own FK for the kind tried last.
    ''' </summary>
    Public Shared Function Is自社の居宅支援事業所(iJigyosyoNo As String, i要介護度 As String) As Boolean
        If iJigyosyoNo = "" Then
            Return False
        End If

        Dim ret As Boolean
        Dim Fk_事業所 As String
        Dim sabisu As Integer = enumSabisu.居宅介護支援
        Dim jigyosyoNo As String = ""
        Dim jigyosyoName As String = ""
        ' A level containing 要支援 switches the lookup to the preventive support kind; every other
        ' level, 事業対象者 included, uses 居宅介護支援.
        If (0 < InStr(i要介護度, "要支援")) Then
            sabisu = enumSabisu.介護予防支援
        End If

        mCashManager.Get_サービス事業所情報_JigyosyoNo(sabisu, iJigyosyoNo, jigyosyoNo, jigyosyoName, False, "", "", True)


        If jigyosyoNo = "" Then
            ' The combined-service fallback depends on fc_.Is複合型サービス版_認証済み: one kind is tried when
            ' it is set, and two kinds in turn when it is not.
            If fc_.Is複合型サービス版_認証済み Then
                sabisu = enumSabisu.介護予防_介護支援_複合型
                mCashManager.Get_サービス事業所情報_JigyosyoNo(sabisu, iJigyosyoNo, jigyosyoNo, jigyosyoName, False, "", "", True)
            Else
                sabisu = enumSabisu.介護予防_訪問介護_複合型
                mCashManager.Get_サービス事業所情報_JigyosyoNo(sabisu, iJigyosyoNo, jigyosyoNo, jigyosyoName, False, "", "", True)
                If jigyosyoNo = "" Then
                    sabisu = enumSabisu.介護予防_通所介護_複合型
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(sabisu, iJigyosyoNo, jigyosyoNo, jigyosyoName, False, "", "", True)
                End If
            End If
        End If


        If jigyosyoNo = "" Then
            ret = False
        Else
            ' sabisu is the kind of the lookup that ran last, so the own-company FK is taken for
            ' that same kind.
            Fk_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(sabisu)
            If Fk_事業所 = jigyosyoNo Then
                ret = True
            Else
                ret = False
            End If
        End If

        Return ret

    End Function

    ''' <summary>月途中の区分変更でそのサービス種類の日割が要るか（既定のプロパティと同じ）。</summary>
    Public Function IsExist(ByVal syurui As String, Optional ByVal is夜間訪問_月単位区分 As Boolean = False) As Boolean
        Return Is月途中の区分変更による日割が必要(syurui, is夜間訪問_月単位区分)
    End Function

    Public Function search月途中要介護_変更前の要介護度() As String
        ' Returns the level of the last day found by dayLastChangedYokaigod, which is taken as the
        ' level before the mid-month change.
        Return 要介護リスト(dayLastChangedYokaigod())
    End Function

    Public Function dayLastChangedYokaigod() As Integer
        ' Finds the last index whose level is filled and differs from 月末の要介護度. It returns -1 when
        ' no such day exists.
        Return Array.FindLastIndex(要介護リスト, Function(s As String) Not String.IsNullOrEmpty(s) AndAlso Not s = 月末の要介護度)
    End Function

    Public Function create区分支給限度額btnText() As String
        ' The button label depends only on whether the month's highest-limit level is 事業対象者.
        Return If(月内_最高要介護度 = "事業対象者", "区分支給限度額変更", "上乗せサービス")
    End Function
End Class
