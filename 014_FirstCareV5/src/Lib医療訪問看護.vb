' Shared helpers and constants for medical-insurance home-visit nursing schedules. The helpers
' convert the stored care-fee category text to and from c医療_月間DB_データ.en療養費区分, check whether a
' clicked claim's time slot already has a fee assigned, classify codes that are billable on their
' own, validate prefecture-style codes and supply the disease code list for each 別表区分. The nested
' MustInherit classes hold only constants and act as string and number namespaces.
' get療養費区分ForDBデータ reads the "<number>.<name>" text that set療養費区分ForDBデータ writes.
Imports FCLib

Public Class Lib医療訪問看護
    Public Const H26年3月から4月_スケジュール複写時の注意メッセージ = "訪問看護（医療保険）はH26年4月制度改正がありました。 " & vbNewLine &
                                                                        "訪問看護基本療養費Ⅱ、精神科訪問看護基本療養費Ⅲ、訪問看護管理療養費の算定条件が変更になったほか、新しい加算が増えています。 " & vbNewLine &
                                                                        "改正前のH26年3月スケジュールを4月に複写する際、新たな算定条件への自動変換・自動設定はできません。 " & vbNewLine &
                                                                        "複写後、月間個人予定や月間個人実績画面で作成されたスケジュールを確認・変更してください。 "

    Public Const 様式四_特記事項１０_ＧＡＦ_家族への訪問 = "家族への訪問"

    ''' <summary>
    ''' The values 10 and 11 map to their enum members explicitly; every other value goes through
    ''' fc.ToInt and an implicit conversion to the enum.
    ''' </summary>
    Public Shared Function get療養費区分ForDBデータ(ByVal val療養費 As String) As c医療_月間DB_データ.en療養費区分

        If fc.ToInt(val療養費, False) = 10 Then
            Return c医療_月間DB_データ.en療養費区分.療養費Ⅱ
        ElseIf fc.ToInt(val療養費, False) = 11 Then
            Return c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ
        Else
            ' Text stored as "4.情報提供療養費" is rewritten so that it is read as if it had been stored
            ' with the number 8.
            If val療養費 = "4.情報提供療養費" Then
                val療養費 = "8.情報提供療養費"
            End If

            Return fc.ToInt(val療養費, False)
        End If

    End Function
    ''' <summary>
    ''' Produces the enum's numeric value, a dot and the member name, the same
    ''' "&lt;number&gt;.&lt;name&gt;" shape that get療養費区分ForDBデータ parses.
    ''' </summary>
    Public Shared Function set療養費区分ForDBデータ(ByVal val療養費 As c医療_月間DB_データ.en療養費区分) As String
        Return val療養費 & "." & val療養費.ToString
    End Function

    ''' <summary>
    ''' Returns the master name of the first timed schedule whose start and end both equal the
    ''' clicked claim's. It returns an empty string when no schedule matches or no name is found, so
    ''' a non-empty result means the slot is already taken.
    ''' </summary>
    Public Shared Function check基本療養費_割当済み_At予定スケジュール画面(ByVal w医療_月間スケジュールリスト As List(Of c医療_月間DB_データ), ByVal clickObj As c請求_基本) As String

        Dim w番号 As Integer = 0
        Dim w種類 As String = ""

        'スケジュールリストから、クリック請求と同じサービス開始日のリストを拾い、請求医療と同じコードなら「割当済み」メッセージ

        For Each schedule As c医療_月間DB_データ In w医療_月間スケジュールリスト

            ' Schedules that are billable on their own never occupy a slot, so they are skipped
            ' before the time comparison.
            If schedule.is単独算定可能スケジュール = True Then Continue For

            If (clickObj.サービス開始_日時 = schedule.サービス開始日時 AndAlso clickObj.サービス終了_日時 = schedule.サービス終了日時) Then
                Dim w_Serviceコード As String = String.Empty
                ' Builds the service code from the schedule's fee category, qualification, count,
                ' add-on kinds, minutes and 機能強化型 category; "13" is prefixed to it for the master
                ' lookup below.
                Ver4対応_サービスコード.Get_03_ServiceCode_医療(schedule.サービス開始日時,
                                                           schedule.療養費区分,
                                                           schedule.資格者区分,
                                                           schedule._回数,
                                                           schedule.訪問看護情報提供療養費_区分,
                                                           schedule.ターミナルケア療養費_区分, "", w_Serviceコード, "", schedule._Minute提供時間, schedule._訪問看護管理療養費_回数, schedule._機能強化型_区分)

                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(schedule.サービス開始日時, "13" & w_Serviceコード, w種類, w番号, DateTime.MinValue, "")
                ' Stops at the first schedule whose lookup yields a name; later matching schedules
                ' are not examined.
                If String.IsNullOrEmpty(w種類) = False Then Exit For

            End If

        Next

        Return w種類

    End Function

    ''' <summary>
    ''' Membership test over a fixed set of codes, some given as named constants and some as
    ''' literals; any other code returns False.
    ''' </summary>
    Public Shared Function is医療_単独算定可能スケジュールコード(ByVal code As String) As Boolean
        If code = c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費 Then Return True
        If code = "B402" Then Return True
        If code = "B403" Then Return True
        If code = c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費 Then Return True
        If code = "B502" Then Return True
        If code = c月間スケジュール13_訪問看護.Code医療_退院支援指導加算 Then Return True
        If code = c月間スケジュール13_訪問看護.Code医療_緊急訪問看護加算 Then Return True

        If code = "A162" Then Return True
        If code = c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１ Then Return True
        If code = "B312" Then Return True
        If code = "B313" Then Return True
        If code = "B315" Then Return True
        If code = c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費２ Then Return True

        Return False

    End Function

    Public Shared Function verify都道府県コード(ByVal value As String) As Boolean

        ' Non-numeric input returns False before Convert.ToInt32 runs. Accepted values are 1 to 47
        ' and 51 to 97, so "13" and "51" pass while "48" and "98" fail.
        If fc.s文字関係.Is数値(value, True, True) = False Then Return False

        '１番から47番まで
        Return ((1 <= Convert.ToInt32(value) And Convert.ToInt32(value) <= 47) OrElse (51 <= Convert.ToInt32(value) And Convert.ToInt32(value) <= 97))

    End Function

    ''' <summary>
    ''' Each entry has the form "code,name". The integer argument is compared with the 別表区分 members,
    ''' whose values are 0, 1 and 2 in declaration order, and any other value yields an empty array.
    ''' </summary>
    Public Shared Function create療養費疾病CodeList(ByVal i別表区分 As Integer) As String()

        Select Case i別表区分

            Case 別表区分.別表7

                ' Code 09 appears three times with different names, so entries cannot be told
                ' apart by code alone.
                Return {"01,末期の悪性腫瘍",
                        "02,多発性硬化症",
                        "03,重症筋無力症",
                        "04,スモン",
                        "05,筋萎縮性側索硬化症",
                        "06,脊髄小脳変性症",
                        "07,ハンチントン病",
                        "08,進行性筋ジストロフィー症",
                        "09,パーキンソン病関連疾患（進行性核上性麻痺）",
                        "09,パーキンソン病関連疾患（大脳皮質基底核変性症）",
                        "09,パーキンソン病（ホーエン・ヤールの重症度分類がステージ３以上であって生活機能障害度がⅡ度又はⅢ度のものに限る。）",
                        "10,多系統萎縮症（線条体黒質変性症、オリーブ橋小脳萎縮症、シャイ・ドレーガー症候群）",
                        "11,プリオン病",
                        "12,亜急性硬化性全脳炎",
                        "13,ライソゾーム病",
                        "14,副腎白質ジストロフィー",
                        "15,脊髄性筋萎縮症",
                        "16,球脊髄性筋萎縮症",
                        "17,慢性炎症性脱髄性多発神経炎",
                        "18,後天性免疫不全症候群",
                        "19,頸髄損傷",
                        "20,人工呼吸器を使用している状態の者"}

            Case 別表区分.別表8

                Return {"41,在宅悪性腫瘍等患者指導管理を受けている状態にある者",
                        "42,在宅気管切開患者指導管理を受けている状態にある者",
                        "43,気管カニューレを使用している状態にある者",
                        "44,留置カテーテルを使用している状態にある者",
                        "45,在宅自己腹膜灌流指導管理を受けている状態にある者",
                        "46,在宅血液透析指導管理を受けている状態にある者",
                        "47,在宅酸素療法指導管理を受けている状態にある者",
                        "48,在宅中心静脈栄養法指導管理を受けている状態にある者",
                        "49,在宅成分栄養経管栄養法指導管理を受けている状態にある者",
                        "50,在宅自己導尿指導管理を受けている状態にある者",
                        "51,在宅人工呼吸指導管理を受けている状態にある者",
                        "52,在宅持続陽圧呼吸療法指導管理を受けている状態にある者",
                        "53,在宅自己疼痛管理指導管理を受けている状態にある者",
                        "54,在宅肺高血圧症患者指導管理を受けている状態にある者",
                        "55,人工肛門又は人工膀胱を設置している状態にある者",
                        "56,真皮を越える褥瘡の状態にある者",
                        "57,在宅患者訪問点滴注射管理指導料を算定している者"}

            Case 別表区分.他

                Return {"91,超重症児",
                        "92,準超重症児"}

            Case Else
                Return {}

        End Select

    End Function

    Public Enum 別表区分

        別表7
        別表8
        他

    End Enum

    ''' <summary>
    ''' Each constant's value equals its own name, so the names themselves serve as tags for the
    ''' deduction-amount print cells.
    ''' </summary>
    Public MustInherit Class 印刷CellTag_様式第一_P2

        Public Const 公費と医保の併用_生保_控除額 = "公費と医保の併用_生保_控除額"
        Public Const 公費と医保の併用_その他_控除額 = "公費と医保の併用_その他_控除額"

        Public Const 公費と公費の併用_生保_控除額 = "公費と公費の併用_生保_控除額"
        Public Const 公費と公費の併用_その他_控除額 = "公費と公費の併用_その他_控除額"
        Public Const 公費と公費の併用_2_3行目_その他_控除額 = "公費と公費の併用_2_3行目_その他_控除額"

        Public Const 公費単独_生保_控除額 = "公費単独_生保_控除額"
        Public Const 公費単独_その他_控除額 = "公費単独_その他_控除額"


    End Class

    ''' <summary>
    ''' Values follow the "&lt;number&gt;.&lt;label&gt;" form; 有 and 別表7 share the prefix "1.".
    ''' </summary>
    Public MustInherit Class enum基準告示第２の１に規定する疾病等の有無_値

        Public Const なし As String = "0.なし"
        Public Const 有 As String = "1.有"

        '18年4月改正
        Public Const 別表7 As String = "1.別表7"
        Public Const 別表8 As String = "2.別表8"

        'H26改正
        Public Const 別表7と8 As String = "4.別表7と8"

    End Class

    Public MustInherit Class enum加算名

        Public Const 退院支援指導加算 = "退院支援指導加算"
        Public Const 緊急訪問看護加算 = "緊急訪問看護加算"
        Public Const 精神科緊急訪問看護加算 = "精神科緊急訪問看護加算"

    End Class

    Public MustInherit Class enum様式四_特記事項_文字列

        Public Const 特記1_他 = "他①"
        Public Const 特記2_他 = "他②"

        Public Const 特記3_従 = "従"
        Public Const 特記4_特地 = "特地"
        Public Const 特記5_介 = "介"

        Public Const 特記6_支援 = "支援"
        Public Const 特記7_同一日 = "同一日"
        Public Const 特記8_同一緊急 = "同一緊急"

        Public Const 特記9_退支 = "退支"

        Public Const 特記10_連 = "連"

        Public Const 特記_GAF = "ＧＡＦ"

    End Class

    ''' <summary>
    ''' Four values, numbered 1 to 4, in the same "&lt;number&gt;.&lt;label&gt;" form.
    ''' </summary>
    Public MustInherit Class enum機能強化型_区分
        Public Const 機能強化型_区分_なし = "1.なし"
        Public Const 機能強化型_区分_1 = "2.機能強化型1"
        Public Const 機能強化型_区分_2 = "3.機能強化型2"
        Public Const 機能強化型_区分_3 = "4.機能強化型3"
    End Class

    Public MustInherit Class enum医療公費_優先区分
        Public Const 医療保険 As String = "医療保険"
        Public Const 公費 As String = "公費"
    End Class

    ''' <summary>
    ''' 生活保護_法別番号 is held as the string "12", while the priority values are Integers.
    ''' </summary>
    Public MustInherit Class enum医療公費_優先度

        Public Const 生活保護_法別番号 = "12"

        Public Const 優先度_ローカル公費開始No = 20
        Public Const 優先度_V4時の公費1 = 50
        Public Const 優先度_V4時の公費2 = 55

        Public Const 優先度_MaxNo = 99

    End Class

End Class
