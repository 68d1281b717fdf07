' Holds one service user's billing state for a month: identity and address, month bounds,
' insurance, public-expense and reduction lists, short-stay day counters, records loaded from the
' database, and plan and actual schedule lists. Clone copies field values by reflection into a new
' instance that keeps the same calculation method. Shared helpers resolve the invoice payment
' method and test for a mid-month small-scale change by loading a throwaway instance. The private
' routine splits total rows that carry out-of-limit units by planned service name, then calls the
' seven-argument overload once per name with a limit chosen for that group.
Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Linq
Imports FCLib
Imports FcStandardReports
Imports FcMireTra
Partial Public Class c請求_利用者情報

    Public debug用_プランor実績 As FCLib.en.プランまたは実績
#Region " proterty "

    Public 提供票サービス種類毎Printing As Boolean
#Region "   _p請求計算方式"
    Public Property _p請求計算方式 As en.請求計算方式
#End Region '_p請求計算方式


#Region " Notify合計行作成完了Event "
    Public Event Notify合計行作成完了 As Notify合計行作成完了EventHandler
#End Region 'Notify合計行作成完了Event


#End Region 'proterty


    Public Isサービス提供証明書印刷中 As Boolean
    Public DB読み込み更新チェック用時間 As Date
    Public 認証サービス種類 As New FirstCareV5._SS(Of Boolean)(True)
#Region "   住所地特例情報"
    Public 住所地特例情報 As New Listデータ_利用者_住所地特例
#End Region '住所地特例情報

    Public FK_利用者 As String = ""
    Public 氏名_フリガナ As String = ""
    Public 氏名 As String = ""
    Public 生年月日 As Date = Nothing
    Public 性別 As String = ""

    Public 利用者請求書_お支払い方法 As String
    Public Is利用者請求書_金額が０円 As Boolean
    Public 制度改正直前の短期入所利用_日数 As Int32


    Public _生保単独専用_公費本人負担額計算済みリスト As List(Of c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算)


    Public Is中山間地域に居住 As Boolean
    Public 住所 As String

    Public ケアマネージャ_氏名 As String
    Public ケアマネージャ_専門員番号 As String
    Public 提供票実績報告用_担当者名 As String

    Public 給付管理_作成区分 As String
    Public Is保険証期限切れ As Boolean    ' 開始BC,Handy用
    Public 請求年月_月初 As Date = Nothing
    Public 請求年月_月末 As Date = Nothing
    Public 保険証情報 As New c請求_保険証情報
    Public 作成区分 As String = ""
    Public 試算時の指定_要介護度 As String
    Public サービス開始年月日 As Date = Nothing
    Public サービス終了年月日 As Date = Nothing
    Public サービス中止理由 As String = ""

    ''' <summary>
    ''' Limit handed on for a group made of a single total row that is terminal-care only, unless
    ''' the unit management limit is 0, in which case 0 is passed instead.
    ''' </summary>
    Private Const TERMINAL_ONLY_SEIGENKYUFU_TANISU As Integer = 99999

    Public 公費リスト As New List(Of c請求_公費情報)
    Public 負担額減額リスト As New List(Of c請求_負担額減額)

    Public 短期系日数_前月までの利用日数 As Integer = 0
    Public 短期系日数_前月末時点の連続利用日数 As Integer = 0
    Public 短期系日数_前月末時点のサービス種類 As String = ""
    Private m短期系日数_当月連続利用日数List As New List(Of Integer)
    Public 短期系日数_当月初からのサービス種類 As String = ""
    Public 短期系日数_当月の利用日数 As Integer = 0
    Public 実績報告送信票印刷用_計画単位数 As Integer
    Public 実績報告送信票印刷用_実績単位数 As Integer
    Public 提供票別表送信票印刷用単位数By事業所番号 As New Dictionary(Of String, 提供票別表送信票印刷用単位数)
    Public DB週間計画書_リスト As New List(Of c週間DB_計画書)
    ''' <summary>
    ''' A bound of 47 gives 48 slots, indices 0 to 47.
    ''' </summary>
    Public DB週間計画書_活動状況リスト(47) As String
    Public DB週間プラン_リスト As New List(Of c週間DB_データ)
    Public DB月間プラン_リスト As New List(Of c月間DB_データ)
    Public DB月間実績_リスト As New List(Of c月間DB_データ)
    Public DB単位数管理プラン_リスト As New List(Of c単位数管理DB_データ)
    Public DB単位数管理実績_リスト As New List(Of c単位数管理DB_データ)
    Public DB月単位情報_プラン As New c請求_月単位情報("", 0)
    Public DB月単位情報_実績 As New c請求_月単位情報("", 0)
    ''' <summary>
    ''' A bound of 31 gives 32 slots, indices 0 to 31; the two arrays below are sized the same way.
    ''' </summary>
    Public DBサービス開始終了_記録ListOfリスト(31) As List(Of cデータ_サービス開始終了記録)
    Public DB入浴介助_記録ListOfリスト(31) As List(Of cデータ_入浴記録)
    Public DB機能訓練_記録ListOfリスト(31) As List(Of cデータ_機能訓練記録01_基本)
    Public 栄養スクリーニング_前回算定年月 As Date
    Public 栄養スクリーニング_６月以内の算定 As Boolean
    Public 初期化直後_週間プラン_リスト As New List(Of c週間DB_データ)
    Public 初期化直後_月間プラン_リスト As New List(Of c月間DB_データ)
    Public 初期化直後_単位数管理プラン_リスト As New List(Of c単位数管理DB_データ)
    Public 予定_月間スケジュールリスト As List(Of c請求_基本)
    Public 実績_月間スケジュールリスト As List(Of c請求_基本)
    Public 予定_提供票リスト As List(Of c請求_基本)
    Public 実績_提供票リスト As List(Of c請求_基本)
    Public 予定_別表リスト As List(Of c請求_基本)
    Public 実績_別表リスト As List(Of c請求_基本)
    Public 表示印刷用_提供票リスト As List(Of 提供票_予定と実績_マージ後の１行)

    ''' <summary>
    ''' Shared across all instances and starts empty, so UBound returns -1 until the first Clone
    ''' fills it.
    ''' </summary>
    Private Shared mPublicFieldList As System.Reflection.FieldInfo() = New System.Reflection.FieldInfo() {}

    '--------------------------------------------------------------------------------
#Region "   前月までの利用日数、連続日数"

    Public Sub New()
    End Sub
    Public Sub New(ByVal i請求計算方式 As en.請求計算方式)
        _p請求計算方式 = i請求計算方式
    End Sub

    ''' <summary>
    ''' The new instance gets the calculation method through the constructor, then every cached
    ''' field is copied by assignment. Reference-typed fields such as the lists and dictionary end
    ''' up pointing at the same objects as the original, so changing their contents through the
    ''' clone also changes the original.
    ''' </summary>
    Public Shared Function Clone(ByRef orgInstance As c請求_利用者情報) As c請求_利用者情報
        Dim ans As New c請求_利用者情報(orgInstance._p請求計算方式)
        '----
        If UBound(mPublicFieldList) < 0 Then
            Dim t As Type = ans.GetType
            mPublicFieldList = mClassPool.GetClassPool(t)
        End If
        Dim fi As System.Reflection.FieldInfo
        For Each fi In mPublicFieldList
            With fi
                .SetValue(ans, .GetValue(orgInstance))
            End With
        Next

        Return ans
    End Function

    ''' <summary>
    ''' The payment method is looked up by the year-month integer of the target date. When 支払方法 is
    ''' "その他", the free-text 支払方法_その他 replaces the looked-up value.
    ''' </summary>
    Public Shared Function Get利用者請求書_お支払い方法(ByVal cr As cCashRiyosya, ByVal i対象年月日 As Date) As String
        Dim ans As String
        '--------------------------------------------------------------------------------
        ans = cr._p支払い方法(FCLib.fc.d日付関係.西暦YM_Int(i対象年月日))
        If cr.支払方法 = "その他" Then
            ans = cr.支払方法_その他
        End If
        Return ans
    End Function

    ''' <summary>
    ''' Builds a temporary instance only to run InitLoad for the user and month, then reads the
    ''' mid-month small-scale flag from its insurance data.
    ''' </summary>
    Public Shared Function Is月途中_小規模_小規模(ByVal iFK_利用者 As String, ByVal i対象年月 As Date) As Boolean
        Dim c As New c請求_利用者情報
        c.InitLoad(iFK_利用者, i対象年月, 0, True)
        Return c.保険証情報.Is月途中_自他小規模
    End Function

#Region "   サービス開始終了日"

#End Region '   サービス開始終了日




#End Region '前月までの利用日数、連続日数

#Region "   ToString()"
    ''' <summary>
    ''' Declared Overloads rather than Overrides, so a call made through an Object reference still
    ''' runs the base ToString. The result is the era-style year-month of the billing month, the
    ''' name, and " 支払=" followed by the payment method.
    ''' </summary>
    Public Overloads Function ToString() As String
        Dim ans As String = ""
        '----
        ans = "" _
          & FCLib.fc.d日付関係.和暦YM(Me.請求年月_月初, False) & " " _
          & Me.氏名 _
          & " 支払=" & Me.利用者請求書_お支払い方法

        Return ans
    End Function
#End Region


    Private Sub s_Calc支給限度対象外加算_超過分( _
        ByVal i月間DBスケジュール_リスト As List(Of c月間DB_データ) _
        , ByVal i提供票リスト As List(Of c請求_基本) _
        , ByVal io別表_明細行リスト As List(Of c請求_基本) _
        , ByVal io合計行リスト As List(Of c請求_基本) _
        , ByVal i単位数管理データ As c単位数管理DB_データ _
        , ByVal i公費リスト As List(Of c請求_公費情報))
        ' Only total rows flagged as having out-of-limit units are grouped, keyed by the planned
        ' service name used for matching.
        Dim grupThis超過分 = From m In io合計行リスト _
                                   Where m.Is向精神薬モニタリング加算区分限度額対象外単位数有 _
                                   Group By 突合_計画上のサービス名 = m.Get突合_計画上のサービス名 Into Group

        ' With two or more names, each name's rows are processed separately. With one name, or
        ' none, everything goes to a single call that uses 制限給付値.
        If grupThis超過分.Count >= 2 Then

            For Each grp In grupThis超過分

                With grp
                    ' Every row in a group already passed the flag filter, so this is the group's
                    ' first row; the Nothing check only guards the call.
                    Dim m As c請求_基本 = (From m2 In .Group Where m2.Is向精神薬モニタリング加算区分限度額対象外単位数有).FirstOrDefault
                    If m Is Nothing Then Continue For
                    ' Each list is filtered into a new list, so rows added to or removed from it
                    ' do not reach the caller's lists, while edits to the row objects do. For the
                    ' limit, a one-row group that is terminal-only gets 99999, or 0 if 制限給付値 is 0.
                    ' Any other group gets the first row's 公費含む区分支給限度基準内単位数(0). Because `And`
                    ' evaluates both sides, the terminal-only check runs even when the group has
                    ' more than one row.
                    s_Calc支給限度対象外加算_超過分( _
                        i月間DBスケジュール_リスト.Where(Function(m3) m3.サービス名 = .突合_計画上のサービス名).ToList _
                        , i提供票リスト.Where(Function(m3) m3.Get突合_計画上のサービス名 = .突合_計画上のサービス名).ToList _
                        , io別表_明細行リスト.Where(Function(m3) m3.Get突合_計画上のサービス名 = .突合_計画上のサービス名).ToList _
                        , io合計行リスト.Where(Function(m3) m3.Get突合_計画上のサービス名 = .突合_計画上のサービス名).ToList _
                        , i単位数管理データ _
                        , i公費リスト _
                        , If((.Group.Count = 1) And m.Isターミナルケア加算のみ算定, If(i単位数管理データ.制限給付値 = 0, 0, TERMINAL_ONLY_SEIGENKYUFU_TANISU), m.公費含む区分支給限度基準内単位数(0)))
                End With
            Next
        Else
            s_Calc支給限度対象外加算_超過分( _
                i月間DBスケジュール_リスト _
                , i提供票リスト _
                , io別表_明細行リスト _
                , io合計行リスト _
                , i単位数管理データ _
                , i公費リスト _
                , i単位数管理データ.制限給付値)
        End If
    End Sub

End Class
