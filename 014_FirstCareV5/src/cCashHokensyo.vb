''' <summary>
''' Holds one insured person's care-insurance record in public fields: insurer and insured numbers,
''' care level, application category, three slots each for support offices, per-kind limits and
''' benefit restrictions, plus one selected office and restriction. From these fields it derives the
''' validity-period dates, status flags, a service-number code, the benefit rate and a one-line
''' summary. The start and end date properties pick among internal, override and display dates in a
''' fixed order. The flags depend on exact string values in Yokaigodo, SinseiKubun and 認知症. Unset
''' dates are Nothing, which is Date.MinValue, and FCLib.mAdo.isNullDate decides which dates count
''' as set.
''' </summary>
Public Class cCashHokensyo
#Region "管理情報"
    Public 更新キー As String
    Public PK_Hokensyo As String = ""
    Private m内部_KaisiBi As Date = Nothing
    Private m内部_syuryoBi As Date = Nothing
    Public hyojiKaisiBi As DateTime = Nothing
    Public hyojiSyuryoBi As DateTime = Nothing
    ''' <summary>
    ''' When set, these two dates take priority over hyojiKaisiBi/hyojiSyuryoBi and over the
    ''' internal dates. The only exception is a caller that passes True while the internal date is
    ''' also set.
    ''' </summary>
    Public 保険者番号が異なるときの_認定の有効期間_開始日 As Date
    Public 保険者番号が異なるときの_認定の有効期間_終了日 As Date
    Public IsTajigyosyo As Boolean = False
    Public TajigyosyoColor As Drawing.Color = Drawing.Color.White
    Public IsYobo As Boolean = False
    Public IsJigyoTaisyo As Boolean = False
    ''' <summary>
    ''' 帳票等に表示するときのロジックを書いた関数
    ''' </summary>
    ''' <param name="is内部の請求用期間を使用する"></param>
    ''' <returns></returns>
    Public Property kaisiBi(Optional is内部の請求用期間を使用する As Boolean = False) As Date
        Get
            ' Order of precedence: the internal date (only with the flag and only if set), then
            ' the override date, then the display date, then the internal date as a fallback.
            ' Example: the internal date and hyojiKaisiBi are both set, the override is unset and
            ' the flag is False, so the getter returns hyojiKaisiBi.
            If is内部の請求用期間を使用する Then
                If Not FCLib.mAdo.isNullDate(m内部_KaisiBi) Then Return m内部_KaisiBi
            End If
            'TMSでのミサイル用の特殊対応
            If FCLib.mAdo.isNullDate(保険者番号が異なるときの_認定の有効期間_開始日) = False Then
                Return 保険者番号が異なるときの_認定の有効期間_開始日
            End If
            'TMサービスへの漏れを対策（帳票印刷用など任意の日付で印刷する場合のみ値がはいる）
            If FCLib.mAdo.isNullDate(hyojiKaisiBi) = False Then
                Return hyojiKaisiBi
            End If
            Return m内部_KaisiBi
        End Get
        Set(value As Date)
            ' The setter writes only the internal date. A later read can therefore return an
            ' override or display date instead of the value just assigned.
            m内部_KaisiBi = value
        End Set
    End Property
    ''' <summary>The card itself read with the flag (card(False)) is its start date, as kaisiBi.</summary>
    Default Public ReadOnly Property Item(ByVal is内部の請求用期間を使用する As Boolean) As Date
        Get
            ' Only the start date is reachable through the default indexer; the end date has no
            ' indexed form.
            Return kaisiBi(is内部の請求用期間を使用する)
        End Get
    End Property
    ''' <summary>
    ''' Uses the same precedence as kaisiBi, applied to the end-date fields.
    ''' </summary>
    Public Property syuryoBi(Optional is内部の請求用期間を使用する As Boolean = False) As Date
        Get
            If is内部の請求用期間を使用する Then
                If Not FCLib.mAdo.isNullDate(m内部_syuryoBi) Then Return m内部_syuryoBi
            End If
            'TMSでのミサイル用の特殊対応
            If FCLib.mAdo.isNullDate(保険者番号が異なるときの_認定の有効期間_終了日) = False Then
                Return 保険者番号が異なるときの_認定の有効期間_終了日
            End If
            'TMサービスへの漏れを対策（帳票印刷用など任意の日付で印刷する場合のみ値がはいる）
            If FCLib.mAdo.isNullDate(hyojiSyuryoBi) = False Then
                Return hyojiSyuryoBi
            End If
            Return m内部_syuryoBi
        End Get
        Set(value As Date)
            m内部_syuryoBi = value
        End Set
    End Property
    Public ReadOnly Property Is認知症() As Boolean
        Get
            ' "", "不明", "自立" and "Ⅰ" return False. Any value whose first character is "Ⅱ" (for
            ' example "Ⅱa") also returns False. Anything else, such as "Ⅲa" or "M", returns True.
            Select Case 認知症
                Case "", "不明", "自立", "Ⅰ"
                    Return False
                Case Else
                    If Mid(認知症, 1, 1) = "Ⅱ" Then
                        Return False
                    End If
                    Return True
            End Select
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return aDebug
    End Function

    Public ReadOnly Property aDebug As String
        Get
            Dim getInf As String = ""
            Dim u_pk As String = ""
            ' The key part before the first underscore is shown only if the underscore is not the
            ' first character. "123_45" gives "123", while "_45" gives an empty prefix.
            If InStr(PK_Hokensyo, "_") > 1 Then u_pk = Mid(PK_Hokensyo, 1, InStr(PK_Hokensyo, "_") - 1)
            getInf = u_pk & " " & HokensyaNo & ":" & HihoNo
            ' kaisiBi() and syuryoBi() are called without the flag, so the summary shows the
            ' display-precedence dates rather than the internal ones.
            getInf &= " 有効期間：" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(kaisiBi(), "") & "～" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(syuryoBi(), "")
            getInf &= " " & "区分:" & Yokaigodo
            getInf &= " " & "支援事:" & SiteiJigyosyoNo43_Jno & " " & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(SiteiJigyosyoNo43_KaisiBi, "")
            Return getInf
        End Get
    End Property
#End Region
    ''' <summary>
    ''' 要支援者、事業対象者と認定されているすべて
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property IsYoboOrJigyo As Boolean
        Get
            Dim rtn As Boolean
            ' True when IsYobo is set or Yokaigodo is exactly "事業対象者".
            If IsYobo = False AndAlso IsJigyo = False Then
                rtn = False
            Else
                rtn = True
            End If
            Return rtn
        End Get
    End Property
    Public ReadOnly Property IsJigyo As Boolean
        Get
            Return Yokaigodo = "事業対象者"
        End Get
    End Property
    ''' <summary>
    ''' 社保関連も含めたときの実際の給付率0～100
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property 利用者請求AndTMS用_保険給付率 As Integer
        Get
            ' An insured number starting with "H" yields 0. Otherwise a stored rate of 0 is
            ' treated as unset and becomes 90; a stored 80 is returned as 80.
            If Left(HihoNo, 1) = "H" Then
                Return 0
            Else
                Return If(SiteikyufuSeigen_KyufuRitu = 0, 90, SiteikyufuSeigen_KyufuRitu)
            End If
        End Get
    End Property
    Public ReadOnly Property Is申請中() As Boolean
        Get
            ' Only the first three categories, 新規申請, 変更申請 and 更新申請, count as pending.
            Select Case Me.GetSinseiKubunEnum
                Case cCashHokensyo.SinseiKubunEnum.新規申請, _
                cCashHokensyo.SinseiKubunEnum.変更申請, _
                cCashHokensyo.SinseiKubunEnum.更新申請
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    Public Function getShienJigyosyoServiceNumByKubun() As String
        ' IsYobo is checked first, so a record that has IsYobo True and Yokaigodo "事業対象者" still
        ' gets "46".
        If IsYobo Then
            Return "46"
        ElseIf IsJigyo Then
            Return "AF"
        Else
            Return "43"
        End If
    End Function
#Region "申請区分Enum"
    Public HokatuJigyosyoNo As String = ""
    Public HokatuSemonninNo As String = ""


    Public HokensyaNo As String = "" '保険者番号
    Public HihoNo As String = "" '被保険者番号
    Public Yokaigodo As String = ""
    Public SinseiKubun As String = ""
    Public NinteiBi As Date = Nothing
    Public Sinsakai As String = ""

    Public JigyosyoNo43_Jno_1 As String = "", JigyosyoNo43_Tanto_1 As String = "", JigyosyoNo43_KaisiBi_1 As Date = Nothing
    Public JigyosyoNo43_Jno_2 As String = "", JigyosyoNo43_Tanto_2 As String = "", JigyosyoNo43_KaisiBi_2 As Date = Nothing
    Public JigyosyoNo43_Jno_3 As String = "", JigyosyoNo43_Tanto_3 As String = "", JigyosyoNo43_KaisiBi_3 As Date = Nothing

    Public SiteiJigyosyoNo43_Jno As String = "", SiteiJigyosyoNo43_Tanto As String = "", SiteiJigyosyoNo43_KaisiBi As Date = Nothing

    Public 指定年月 As Date = Nothing

    ''' <summary>
    ''' Membership is tested with the exact Date value of 指定年月. Stored months must match it exactly,
    ''' including any time part.
    ''' </summary>
    Public 小規模多機能系_自社給付管理Months As New HashSet(Of Date)


    '種類毎
    Public Syuruibetu_ServiceSyurui_1 As String = "", Syuruibetu_GendoGaku_1 As Integer = 0
    Public Syuruibetu_ServiceSyurui_2 As String = "", Syuruibetu_GendoGaku_2 As Integer = 0
    Public Syuruibetu_ServiceSyurui_3 As String = "", Syuruibetu_GendoGaku_3 As Integer = 0

    '利用者全体の給付制限
    Public KyufuSeigen_Kubun_1 As String = "", KyufuSeigen_KaisiBi_1 As Date = Nothing, KyufuSeigen_SyuryoBi_1 As Date = Nothing, kyufuSeigen_KyufuRitu_1 As Integer = 0
    Public KyufuSeigen_Kubun_2 As String = "", KyufuSeigen_KaisiBi_2 As Date = Nothing, KyufuSeigen_SyuryoBi_2 As Date = Nothing, kyufuSeigen_KyufuRitu_2 As Integer = 0
    Public KyufuSeigen_Kubun_3 As String = "", KyufuSeigen_KaisiBi_3 As Date = Nothing, KyufuSeigen_SyuryoBi_3 As Date = Nothing, kyufuSeigen_KyufuRitu_3 As Integer = 0
    ''' <summary>
    ''' 利用者全体の給付制限 一つのみ
    ''' 利用社保の居宅介護支援事業者が抽出条件
    ''' </summary>
    ''' <remarks></remarks>
    Public SiteiKyufuSeigen_Kubun As String = "", SiteiKyufuSeigen_KaisiBi As Date = Nothing, SiteiKyufuSeigen_SyuryoBi As Date = Nothing, SiteikyufuSeigen_KyufuRitu As Integer = 0
    Public 指定日の居宅支援事業所番号 As String
#End Region
    Public 認知症 As String = ""
#Region "申請区分をEnumで返す"
    ''' <summary>
    ''' 1.新規申請 2.変更申請 3.更新申請 4.認定新規 5.認定継続
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>1.新規申請 のように日本語に戻すことも可能</remarks>
    Public Enum SinseiKubunEnum
        None = 0
        新規申請 = 1
        変更申請 = 2
        更新申請 = 3
        認定新規 = 4
        認定継続 = 5
        その他 = 6
    End Enum
    Public Function GetSinseiKubunEnum() As SinseiKubunEnum
        Return GetSinseiKubunEnum(SinseiKubun)
    End Function
    ''' <summary>
    ''' 1.新規申請 2.変更申請 3.更新申請 4.認定新規 5.認定継続 
    ''' </summary>
    ''' <param name="kubunString"></param>
    ''' <returns></returns>
    ''' <remarks>1.新規申請 のように日本語に戻すことも可能</remarks>
    Public Shared Function GetSinseiKubunEnum(ByVal kubunString As String) As SinseiKubunEnum
        '  1.新規申請  2.変更申請  3.更新申請  4.認定新規  5.認定継続
        Dim hantei As String = Mid(kubunString, 1, 1)
        Select Case hantei
            Case "1"
                Return SinseiKubunEnum.新規申請
            Case "2"
                Return SinseiKubunEnum.変更申請
            Case "3"
                Return SinseiKubunEnum.更新申請
            Case "4"
                Return SinseiKubunEnum.認定新規
            Case "5"
                Return SinseiKubunEnum.認定継続
            Case "N"
                Return SinseiKubunEnum.その他
            Case Else
                Return SinseiKubunEnum.None
        End Select
    End Function
    Public Function GetSinseiKubunName() As String
        Dim rtn As String = String.Empty
        Dim yobi As Drawing.Color
        ' rtn starts empty and is returned as Edit申請区分 leaves it; yobi is not read afterward.
        c一覧表示_基本クラス.Edit申請区分(SinseiKubun, rtn, yobi)
        Return rtn
    End Function
#End Region

    Public Function get居宅介護支援事業者_届出年月日() As DateTime
        ' Slot 3 is preferred over slot 2, and slot 2 over slot 1. If none is set, Nothing
        ' (Date.MinValue) is returned.
        If Not FCLib.mAdo.isNullDate(JigyosyoNo43_KaisiBi_3) Then
            Return JigyosyoNo43_KaisiBi_3
        ElseIf Not FCLib.mAdo.isNullDate(JigyosyoNo43_KaisiBi_2) Then
            Return JigyosyoNo43_KaisiBi_2
        ElseIf Not FCLib.mAdo.isNullDate(JigyosyoNo43_KaisiBi_1) Then
            Return JigyosyoNo43_KaisiBi_1
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' 小規模多機能系（他社）サービスでも自社給付管理のレセが作成されている
    '''   小規模多機能系サービス(自施設の場合でも)は給付管理にしか関与の必要性がない
    '''   居宅介護支援事業所が同じとは限らない場合があり、他社の場合であっても自社計上の給付管理であることがわかる
    '''  その他サービス（訪問介護書、通所介護等）が有り、その弁当が小規模多機能系サービスに関連する機能訓練指導員費用や管理者費用があるとき、これらのサービスは通常の小規模多機能系よりも利用料に計上されることがある
    '''  この場合特定事業所集中減算で利用額の計算をformサービス計画給付管理で表示した給付額を計上する必要がある
    ''' </summary>
    ''' <param name="is月途中_自他小規模"></param>
    ''' <returns></returns>
    Public Function Is小規模多機能系_他社分も自社給付管理(ByVal is月途中_自他小規模 As Boolean) As Boolean
        ' Both the feature flag and the caller's flag must be True before the month set is
        ' consulted.
        If FCLib.fc.Is小規模多機能版_認証済み = False OrElse is月途中_自他小規模 = False Then
            'キャンセルの場合は、小規模多機能サービスの給付管理は、自社でも他社でも作られない
            Return False
        End If
        Dim rtn As Boolean
        ' True only for a record not marked as another office's whose 指定年月 is in
        ' 小規模多機能系_自社給付管理Months.
        If IsTajigyosyo = False AndAlso 小規模多機能系_自社給付管理Months.Contains(指定年月) Then
            rtn = True
        Else
            rtn = False
        End If
        Return rtn
    End Function

End Class
