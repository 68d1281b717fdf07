' Holds one billing row's data: service, office, unit counts, amounts, day lists and flags saying
' whether the row is a detail, total or option row. Most unit and amount fields are arrays indexed
' by funding slot; the text properties label slot 0 as the plain figure and slot 1 as the first
' public fund. Two shared flags, together with the current tab number, decide whether rows outside
' the support limit are split out for printing. Read-only properties build one-line text summaries
' of a row, and predicates classify rows by service type and code. The error code keeps only the
' first error recorded.
Option Strict Off
Option Explicit On

Imports FCLib
Partial Public Class c請求_基本

    ''' <summary>
    ''' Shared, so the value applies to every instance at once; the caller sets it around the
    ''' calculation and must reset it, or later calculations still see it set.
    ''' </summary>
    Public Shared Property _p利用票別表印刷のための計算中 As Boolean
    Public Shared Property _p実績一覧画面からの実績報告印刷中 As Boolean

    ''' <summary>
    ''' Re-evaluated on each read, because it depends on two shared flags and on the tab number
    ''' current at that moment.
    ''' </summary>
    Public Shared ReadOnly Property _pIs別表印刷のために支給限度対象外の行を分離する As Boolean
        Get
            ' True if either flag is set or the current tab is the monthly personal plan tab or
            ' the monthly personal result tab; OrElse stops at the first true test.
            If _p利用票別表印刷のための計算中 OrElse Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 OrElse Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 OrElse _p実績一覧画面からの実績報告印刷中 Then
                Return True
            End If
            Return False
        End Get
    End Property

#Region "独自フィールド"
    Public Property _Is医療_重症者管理加算_計上行 As Boolean
    Public Property _Int医療_重症者管理加算_区分 As Integer
    Public Property _医療_金額 As Integer
#End Region

    ''' <summary>
    ''' ReDim (31) gives 32 slots, 0 to 31, so a day of the month can be used directly as the index.
    ''' </summary>
    Protected Sub New()
        ReDim 居宅療養_サポート薬局_サービス日List(31)
    End Sub

    Public ReadOnly Property Is医療訪問看護スケジュール As Boolean
        Get
            ' Passes this row's service type and code to mAdo_Welnolio and returns its answer
            ' unchanged.
            Return mAdo_Welnolio.Is医療訪問看護_サービスコード(Me.サービス種類, Me.サービスコード)
        End Get
    End Property

    ''' <summary>
    ''' Declared Overloads rather than Overrides, so this text is returned only when the call is
    ''' made through a c請求_基本 reference; through an Object reference the base ToString runs.
    ''' </summary>
    Public Overloads Function ToString() As String

        Dim s As String = Me.aDebugデータ内容
        s &= " "
        ' Slot 0 of the unit array is the displayed total and slot 1 the first public fund, as the
        ' later 第1公費分 label shows.
        s &= "サ単:" & CStr(Me.サービス単位数) & " 表示用:" & CStr(Me.公費含むサービス単位数_金額(0))

        ' IIf evaluates both branches every time; if both Is合計行 and Is明細行 are set, both labels are
        ' appended.
        s &= IIf(Me.Is合計行, "【合計】合計：" & CStr(Me.公費含む区分支給限度基準内単位数(0)), "")
        s &= IIf(Me.Is明細行, "【明細】単位：" & CStr(Me.公費含む区分支給限度基準内単位数(0)), "")
        '明細　限度（区分）単位 枚数 超過単位 比率
        s &= " ▽限度外▽：" & CStr(Me.公費含む区分支給限度対象外_単位数(0)) & " ★超★：" & CStr(Me.区分支給限度基準を超える単位数)

        s &= " 第1公費分(" & CStr(Me.公費含むサービス単位数_金額(1)) & ")"

        ' The cast to the enum makes ToString print the member name rather than its number.
        s &= " <<" & CType(Me.算定単位, en.スケジュール_算定単位).ToString & ">>"
        s &= "<単価:" & Me.単位数単価 & ">"

        ' An unset satellite prints as Integer.MinValue.
        s &= "<ST:" & Me.FK_サテライト & ">"

        Return s
    End Function

    ''' <summary>
    ''' サービス単位数、回数単位の表示などを行う
    ''' </summary>
    Public ReadOnly Property _aa各単位数など() As String
        Get
            ' Produces units, excess, within-limit and outside-limit values, each as slot 0
            ' followed by slot 1 labelled 公1.
            Dim s As String = ""
            s &= "■単位:" & Me.公費含むサービス単位数_金額(0) & " 公1:" & Me.公費含むサービス単位数_金額(1)
            s &= "●超過:" & Me.区分支給限度基準を超える単位数

            s &= "/限度内:" & Me.公費含む区分支給限度基準内単位数(0) & " 公1:" & Me.公費含む区分支給限度基準内単位数(1)

            Dim s対象外 As String = "/対象外:"

            ' The label changes only for total rows; the values printed after it are taken the
            ' same way for every row.
            If Me.Is合計行 Then
                s対象外 = "/<合計行のみ対象外>:"
            End If

            s &= s対象外 & Me.公費含む区分支給限度対象外_単位数(0) & " 公1:" & Me.公費含む区分支給限度対象外_単位数(1)

            Return s
        End Get
    End Property


    Public ReadOnly Property _aa各金額1など() As String
        Get
            Dim s As String = ""


            s &= "■費用総額:" & Me.費用総額

            s &= "/保険給付額:" & Me.保険給付額
            s &= "/公費1:" & Me.公費請求額(0)
            s &= "/公費2:" & Me.公費請求額(1)

            s &= "/保険給付額:" & Me.保険給付額
            s &= "/単価:" & Me.単位数単価


            Return s
        End Get
    End Property
    Public ReadOnly Property _aa各金額2など() As String
        Get
            Dim s As String = ""

            ' Sums all three slots of 公費請求額 and of 公費本人負担額, so the figure covers every public
            ' fund.
            s &= "/☆公費請求額:" & (Me.公費請求額(0) + Me.公費請求額(1) + Me.公費請求額(2))
            s &= "/★本人負担額:" & (Me.公費本人負担額(0) + Me.公費本人負担額(1) + Me.公費本人負担額(2))
            s &= "/●利用者負担(保険):" & Me.利用者負担額_保険対象分
            s &= "/△利用者負担(自費):" & Me.利用者負担額_全額自費分



            Return s
        End Get
    End Property
    Public ReadOnly Property _a日付リスト情報_実回数() As String
        Get
            Dim s As String = ""
            Dim i回数 As Integer = 0
            ' Checks days 1 to 31 in row 8 of the day list; each day with a positive value adds
            ' its circled number and one to the count, and any other day adds "・". Example: only
            ' days 1 and 3 give "①・③・…・：2回".
            For i As Integer = 1 To 31

                If 0 < 日付リスト.サービス日(8, i) Then
                    ' Mid is 1-based, so day i takes the i-th circled numeral.
                    s &= Mid("①②③④⑤⑥⑦⑧⑨⑩⑪⑫⑬⑭⑮⑯⑰⑱⑲⑳㉑㉒㉓㉔㉕㉖㉗㉘㉙㉚㉛", i, 1)
                    i回数 += 1
                Else
                    s &= "・"
                End If
            Next i
            Return s & "：" & i回数 & "回"
        End Get
    End Property
    Public ReadOnly Property _a日付リスト情報_保険分() As String
        Get
            Dim s As String = ""
            Dim i回数 As Integer = 0
            For i As Integer = 1 To 31

                ' Same walk as _a日付リスト情報_実回数, but it reads row 0 of the day list.
                If 0 < 日付リスト.サービス日(0, i) Then
                    s &= Mid("①②③④⑤⑥⑦⑧⑨⑩⑪⑫⑬⑭⑮⑯⑰⑱⑲⑳㉑㉒㉓㉔㉕㉖㉗㉘㉙㉚㉛", i, 1)
                    i回数 += 1
                Else
                    s &= "・"
                End If
            Next i
            Return s & "：" & i回数 & "回"
        End Get
    End Property


    Public ReadOnly Property _a日付リスト情報_公費1分() As String
        Get

            Dim s As String = ""
            Dim i回数 As Integer = 0
            For i As Integer = 1 To 31

                ' Same walk again, reading row 1 of the day list.
                If 0 < 日付リスト.サービス日(1, i) Then
                    s &= Mid("①②③④⑤⑥⑦⑧⑨⑩⑪⑫⑬⑭⑮⑯⑰⑱⑲⑳㉑㉒㉓㉔㉕㉖㉗㉘㉙㉚㉛", i, 1)
                    i回数 += 1
                Else
                    s &= "・"
                End If
            Next i
            Return s & "：" & i回数 & "回"
        End Get
    End Property

    ''' <summary>
    ''' Returns a placeholder line for option or total rows. For a row with no parent, it returns
    ''' one line per option row; for child rows it returns an empty list.
    ''' </summary>
    Public ReadOnly Property _加減算情報() As List(Of String)
        Get
            Dim l As New List(Of String)
            If Me.Isオプション行 Then
                l.Add("<オプション行のため無し>")
            ElseIf Me.Is合計行 Then
                l.Add("<合計行のため無し>")
            ElseIf Me.親データ Is Nothing Then


                Dim mm As System.Reflection.MemberInfo

                ' The field is found by name among the public members of the runtime type, so only
                ' a type that exposes a public field called オプション行リスト produces lines; a property
                ' with that name would make the FieldInfo cast throw.
                For Each mm In Me.GetType.GetMembers
                    If "オプション行リスト" = mm.Name Then

                        mm = CType(mm, System.Reflection.FieldInfo)

                        Dim obj As Object = CType(mm, System.Reflection.FieldInfo).GetValue(Me)

                        Dim jList As List(Of c請求_基本) = CType(obj, List(Of c請求_基本))

                        ' If the field holds Nothing, nothing is added and the list stays empty.
                        If jList IsNot Nothing Then

                            For Each ijk As c請求_基本 In jList

                                Dim s As String = ""
                                Dim iDays As Integer = 0
                                For i As Integer = 1 To 31

                                    ' Each option row is shown by its row 0 days, in the same
                                    ' circled-number form as the day-list properties.
                                    If 0 < ijk.日付リスト.サービス日(0, i) Then
                                        s &= Mid("①②③④⑤⑥⑦⑧⑨⑩⑪⑫⑬⑭⑮⑯⑰⑱⑲⑳㉑㉒㉓㉔㉕㉖㉗㉘㉙㉚㉛", i, 1)
                                        iDays += 1
                                    Else
                                        s &= "・"
                                    End If
                                Next i
                                ' The name is padded with full-width underscores and cut to 16
                                ' characters, so short names line up; a 5-character name gets 11
                                ' underscores.
                                s = ijk.サービスコード & ":" & Mid(ijk.サービス名称 & "＿＿＿＿＿＿＿＿＿＿＿", 1, 16) & " " & s

                                ' Monthly rows show ★1月 instead of a day count, because the day
                                ' count does not decide their charge.
                                If ijk.算定単位 = en.スケジュール_算定単位.一月につき Then
                                    l.Add(s & "：★1月")
                                Else
                                    l.Add(s & "：" & iDays & "日")
                                End If

                            Next
                        End If
                    End If
                Next
            End If
            Return l
        End Get
    End Property

    ' Starts as エラー_なし: Set請求_基本_エラーコード keeps the first error only while the code is still エラー_なし.
    Public エラーコード As en.請求_基本_エラーコード = en.請求_基本_エラーコード.エラー_なし
    ''' <summary>
    ''' A later call cannot replace an error already stored; only the first non-none code sticks.
    ''' </summary>
    Public Sub Set請求_基本_エラーコード(errCode As en.請求_基本_エラーコード)
        If Me.エラーコード = en.請求_基本_エラーコード.エラー_なし Then
            Me.エラーコード = errCode
        End If

    End Sub

    ''' <summary>
    ''' Builds a message of three lines joined by vbCr: the service type name, the service period,
    ''' then the office number with the office's name for this service type.
    ''' </summary>
    Public Function Edit_エラーメッセージ() As String
        Dim s As String = ""
        With Me
            s = Getサービス種類名称(.サービス種類, en.Getサービス種類名称_オプション.番号つき, False)
            ' When no name is found for the service type, the raw type value is shown after a
            ' fixed prefix.
            If "" = s Then
                s = "サービス種類不明：" & .サービス種類
            End If
            ' Rows with a period show the start date and only the end day number; other rows show
            ' the start date and time and the end hour and minute.
            If .Is期間あり_スケジュール Then
                s &= vbCr & fc.d日付関係.和暦YMD(.サービス開始_日時, False) & " ～ " & fc.d日付関係.日付D_Int(.サービス終了_日時) & "日"
            Else
                s &= vbCr & fc.d日付関係.和暦YMDHM(.サービス開始_日時) & " ～ " & fc.d日付関係.H時M分(.サービス終了_日時, False)
            End If

            ' Looks up the office cached under FK_事業所 and uses the result directly.
            Dim JはML As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_事業所)

            s &= vbCr & JはML.事業所番号 & " " & JはML.GetKobetuMeisyo(.サービス種類)
        End With
        Return s
    End Function

    Public ReadOnly Property Is限度基準対象外_データ As Boolean
        Get
            With Me
                ' Checks run in order and the first match returns True; a row that matches nothing
                ' is counted inside the limit.
                If Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行 Then
                    Return True
                ElseIf Is中山間地域_事業所加算行 OrElse Is中山間地域_利用者加算行 Then
                    Return True
                ElseIf Is居宅療養管理指導行 Then
                    Return True
                ElseIf is総合事業_独自定率サービス(サービス種類) OrElse is総合事業_独自定額サービス(サービス種類) Then
                    Return Is独自定率定額_行全て限度額管理対象外 OrElse is総合事業独自定率定額_支給限度額対象外()
                ElseIf Is明細行の限度基準対象外サービス Then
                    Return True
                End If
            End With
            Return False
        End Get
    End Property

    Public Shared Function Is通所系_送迎減算(iサービス種類 As Integer, iサービスコード As String) As Boolean
        ' Each day-service type number is compared with the pickup-reduction code held by its
        ' schedule class; every other type returns False.
        If 15 = iサービス種類 Then
            Return c月間スケジュール15_通所介護.Code送迎減算 = iサービスコード
        ElseIf 16 = iサービス種類 Then
            Return c月間スケジュール16_通所リハ.Code送迎減算 = iサービスコード
        ElseIf 72 = iサービス種類 Then
            Return c月間スケジュール72_認知症通所介護.Code送迎減算 = iサービスコード
        ElseIf 74 = iサービス種類 Then
            Return c月間スケジュール72_認知症通所介護.Code送迎減算 = iサービスコード
        ElseIf 78 = iサービス種類 Then
            Return c月間スケジュール78_地域密着型通所介護.Code送迎減算 = iサービスコード
        Else
            Return False
        End If
    End Function

    Public Function Is通所系_送迎減算() As Boolean
        ' Instance form of Is通所系_送迎減算; it passes this row's numeric service type and service code
        ' to the shared form.
        Return Is通所系_送迎減算(intサービス種類, サービスコード)
    End Function

    Public ReadOnly Property Is超過分考慮が必要な限度基準対象外_一回単位 As Boolean
        Get
            ' True only for excluded detail services charged per time; monthly and
            ' once-a-month-limited units return False, as do rows outside that service group.
            If Is明細行の限度基準対象外サービス Then
                If 算定単位 = en.スケジュール_算定単位.一月につき Then
                    Return False
                ElseIf 算定単位 = en.スケジュール_算定単位.月1回限度 Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        End Get
    End Property


    Public IsUpdate As Boolean = False
    Public Is明細行 As Boolean = False
    Public Is合計行 As Boolean = False
    Public Isオプション行 As Boolean = False
    Public Is30日超スケジュール As Boolean = False

    ''' <summary>
    ''' Stays Nothing on top-level rows, and _加減算情報 lists option rows only for those rows.
    ''' </summary>
    Public 親データ As c請求_基本 = Nothing
    Public Is独自定率定額_行全て限度額管理対象外 As Boolean = False

    '2012/05/22 追加
    Public 居宅療養_サポート薬局_サービス日List As Integer()

#Region "小規模多機能_提供票ビュー用" '小規模多機能用だけど、外S、は複数様態が混在するところはできない。

    Public Is通院乗降 As Boolean = False
    Public Is小規模多機能_期間_スケジュール As Boolean = False
    Public Is小規模多機能_宿泊サービス_スケジュール As Boolean = False
    Public Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 As Boolean
    Public Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 As Boolean
    Public Is小規模多機能_提供票ビュー用_サービス種別_通い As Boolean
    Public Is小規模多機能_提供票ビュー用_サービス種別_宿泊 As Boolean
    Public Is小規模多機能_提供票ビュー用_サービス種別_看取り As Boolean
#End Region

    Public Is保険外_一回単位_スケジュール As Boolean = False

    Public 送迎加算区分 As FCLib.en.送迎加算_タイプ = FCLib.en.送迎加算_タイプ.Null

    '表示するメッセージ
    Public ErrMsg As String = ""

    ''' <summary>
    ''' Defaults to per-time charging; _加減算情報 and Is超過分考慮が必要な限度基準対象外_一回単位 both branch on this value.
    ''' </summary>
    Public 算定単位 As en.スケジュール_算定単位 = en.スケジュール_算定単位.一回につき
    ''' <summary>
    ''' Starts at 1.
    ''' </summary>
    Public 月単位の算定時の回数 As Integer = 1
    Public 利用提供票用集計キー As String = "" '利用提供票用では、「総数欄」マイナス「対象外」で 「保険単価欄」×「単位数」計算している。
    Public 画面表示用ソートキー As String = "" '明細表示用ソートキー
    Public 更新キー As String = "" '現在の主キーと同じ名称

    '売上明細改訂5.0対応_Ver5.0で開発した「*create_画面表示用_請求データ」を修正
    '新規ロジックで「*create_画面表示用_請求データ」は完成品

#Region "---繋がりがあるものは、静的メソッド内部で取得する---"

    Public FK_事業所 As String = ""

    Public 事業所所在地_保険者番号 As String

    Public 国保連請求用_事業所名 As String = ""
    Public 国保連請求用_事業所郵便番号 As String = ""
    Public 国保連請求用_事業所住所 As String = ""
    Public 国保連請求用_事業所電話番号 As String = ""

    Public 国保連請求用_事業所FAX番号 As String = "?X?"
    Public 提供票用_事業所名 As String = ""
    Public サービス種類用_事業所名 As String = "" '僅かに異なる
    Public 事業所番号 As String = ""
    Public 地域区分 As String = ""

    Public 事業区分 As String = ""
#End Region

    Public 種類23or26_施設区分 As String = ""
    '以下、請求保存用の事業所名、番号、割引率
    Public 事業所_割引率 As Double = 0

    Public Is特別地域_事業所加算 As Boolean = False

    '---繋がりがあるものは、静的メソッド内部で取得する終わり---

    Public サービス種類 As String = "" '請求時の表示なので、第一項目だけでOK。外S、の第一項目、第二項目がかぶることは無い。
    Public サービスコード As String = ""
    Public サービス名称 As String = ""
    Public サービス単位数 As Integer = 0
    Public サービス開始_日時 As Date = Nothing
    Public サービス終了_日時 As Date = Nothing

    '加算関係、種類属性FF_201_旧対象区分(H14予防請求),種類属性FF_205_新対象区分

    Public 対象_XX_介護職員処遇改善加算 As String = "" '種類属性ＦＦ－２１４の内容

    Public 対象_XX_介護職員等特定処遇改善加算 As String = ""
    Public 対象_XX_通所_選択的サービス複数実施加算 As String

    Public 対象_XX_通所_送迎減算 As String
    Public 対象_XX_同一建物居住減算 As String
    Public 対象_XX_同一建物居住減算_20人以上or50人以上 As String
    Public Is同一建物減算1or2行 As Boolean = False

    Public Is共生型行 As Boolean = False
    Public _s共生型 As String
    ''' <summary>
    ''' 共生型の区分（_s共生型）で同じ組になる行を結ぶ値（公費分単位を組の行から取るときに照合する）。
    ''' この版には設定する処理がなく、空のまま（照合する行は見つからない）。
    ''' </summary>
    Public _同行カウント As String = ""
    ''' <summary>
    ''' 行の保険者の種類（"01" の行が組の相手になる）。この版には設定する処理がなく、空のまま。
    ''' </summary>
    Public 保険者種類 As String = ""
    Public 対象_XX_サービス提供体制強化 As String = ""
    Public 対象_XX_中山間地域事業所 As String = ""

    ''' <summary>
    ''' 1,2,3と並んだ並びの値が入る
    ''' </summary>
    Public 中山間利用者加算専用_特地加算などに適用する単位数() As Integer = {0, 0, 0, 0, 0, 0, 0, 0, 0}
    ''' <summary>
    ''' HK15のための特例措置。特地加算などに適用する自費に該当する分の単位数。中山間のフラグが１度でも立っている場合に記録する。
    ''' </summary>
    Public 中山間利用者加算専用_特地加算などに適用する自費分の単位数 As Integer
    Public 中山間利用者加算専用_対象外_日付リスト As String = "^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^"
    '算定はしているものの100％自費と言う内容

    Public 対象_XX_中山間地域利用者 As String = ""
    Public 対象_XX_若年性認知症利用者受入加算 As String = ""
    Public 対象_XX_減算指定 As String = "" '利用提供票など通常印刷の選択された特別な印刷から、減算指定項目により抜き取る。この条件に合致する行も集約する。

    Public 摘要 As String = ""

#Region "もうそろそろ廃止の仲間達"
    Public サービス実日数 As Integer
    Public Is日割タイプ As Boolean = False '月間サービス計画費ＣＳＶデータ作成用のみ。
    Public Is回数タイプ As Boolean = False
    ''' <summary>
    ''' 1～31  MinValue:不定
    ''' </summary>
    Public 日割_日数 As Integer = Integer.MinValue
    Public 日割_サービス開始日付 As Integer = 0
    Public 日割_サービス終了日付 As Integer = 0
    ''' <summary>
    ''' 32 slots, so days 1 to 31 can index it directly.
    ''' </summary>
    Public 日割_月間リスト(31) As String
#End Region

    Public 割引後単位数 As Integer = 0

    ''' <summary>
    ''' The per-slot arrays that follow each have nine slots, 0 to 8, the same range as the day-list
    ''' rows 0, 1 and 8 read above.
    ''' </summary>
    Public 公費含む回数(8) As Integer
    Public 公費含むサービス単位数_金額(8) As Integer
    Public 種類支給限度基準を超える単位数 As Integer = 0
    Public 公費含む種類支給限度基準内単位数(8) As Integer
    Public 区分支給限度基準を超える単位数 As Integer = 0

    ''' <summary>
    ''' Setする時は<see cref="支給限度対象外サービスの超過分_回数"/>をセットしておく必要があります
    ''' </summary>
    Public 支給限度対象外サービスの超過分_単位数 As Integer = 0
    ''' <summary>
    ''' Setする時は<see cref="支給限度対象外サービスの超過分_単位数"/>に連動する。
    ''' </summary>
    Public 支給限度対象外サービスの超過分_回数(8) As Integer
    ''' <summary>
    ''' Integer.MinValue is the value before an excess day is recorded.
    ''' </summary>
    Public 支給限度対象外サービスの超過分_超過日 As Integer = Integer.MinValue

    Public 公費含む区分支給限度基準内単位数(8) As Integer

    Public 利用者全額負担分単位数 As Integer = 0
    Public 単位数単価 As Integer = 0
    Public 費用総額 As Integer = 0

    Public 保険給付率 As Double = 0 '直近に追加。バッチ作成時に利用する。通常0.9とかだけど、50%負担とか、100%負担とかの可能性がある

    Public 保険給付率_独自定率合計行_全明細同一給付率 As Integer = 0 '行数記録
    'Ver4.0.1開発 「共生型サービス_日額単価用処理」で独自定率合計行の表示は完成に作成


    Public Is独自定率合計行_行すべて同一給付率 As Boolean = False '独自定率では明細行をすべて同じ給付率だからこのメソッドが作れる
    Public Is表示用_独自定額合計行_行すべて超過無し As Boolean = False '表示用。
    Public Is生活保護単独受給者 As Boolean = False

    Public 保険給付額 As Integer = 0
    Public 利用者負担額_保険対象分 As Integer = 0
    Public 利用者負担額_全額自費分 As Integer = 0 '第1第2第3公費の適用がない場合  

    '公費関係情報

    Public 公費請求額(2) As Integer
    ''' <summary>
    ''' Three slots, summed in the same way as 公費請求額.
    ''' </summary>
    Public 公費本人負担額(2) As Integer
    Public 公費含む区分支給限度対象外_単位数(8) As Integer

    Public 公費含む公費別請求額(8) As Integer '記録管理用。公費請求額を区別する。

    Public 公費含む利用者負担額(8) As Integer

    Public 公費1_月全体の適用あり As Boolean
    Public 公費2_月全体の適用あり As Boolean
    Public 公費3_月全体の適用あり As Boolean

    Public 公費1_法別番号 As String
    Public 公費2_法別番号 As String
    Public 公費3_法別番号 As String

#Region "以下が、福祉用具系の内容　@@@@@@@@@@@@" '

    ''' <summary>
    ''' -1 is the value before a unit price is set; 福祉用具用_連番 uses -1 the same way.
    ''' </summary>
    Public 福祉用具用_単価 As Integer = -1

    Public 福祉用具用_特地加算のための運搬費 As Integer = 0 '単価を超えての運搬費

    Public 福祉用具用_連番 As Integer = -1
    Public 福祉用具用_商品コード As String = ""
    Public 福祉用具用_登録コード As String = ""
    Public 福祉用具用_商品名 As String = ""
    Public 福祉用具用_上限価格 As Integer = 0
    Public 福祉用具用_上限価格_エラーMsg As String = ""
    Public 福祉用具用_商品コード_エラーMsg As String = ""
    Public 福祉用具用_提供票_予定と実績関連付けのためのキー As String = ""
#End Region

#Region "保険外項目"
    Public 保険外コード As String = ""
    Public 保険外_単価 As Integer
    Public 保険外_本体単価 As Integer
    Public 保険外事業所名 As String = "" '事業所が複数ない限りはできない。
#End Region

    ''' <summary>
    ''' 訪問介護_基本サービス（応援）用
    ''' </summary>
    Public 訪問介護_実サービス時間数 As Integer
    Public Isターミナルケア加算のみ算定 As Boolean

    Public 日付リスト As New c請求_日付
    ''' <summary>
    ''' 32 flags, indexed directly by day of the month.
    ''' </summary>
    Public fc提供予定(31) As Boolean

    Public サテライト用_名称 As String = String.Empty
    ''' <summary>
    ''' Integer.MinValue is the value before a satellite is set; ToString prints it as it is.
    ''' </summary>
    Public FK_サテライト As Integer = Integer.MinValue
    Public FK_サテライトOrg As Integer = Integer.MinValue
    Public FK_サテライトList As New List(Of Integer)

    Public 公費計算用_データ As New c公費計算用_データ

    Public _小規模系_短期利用_前月以前の入所日 As Date
    Public _小規模系_短期利用_翌月以降の退所日 As Date

    '総合事業用

    Public _対象_総合事業_加算行_算定コード_適用開始年月_リスト As String

    Public _対象_総合事業_保険者番号 As String


    Public _対象_総合事業_適用開始年月 As Date

    '2018年 4月法最後の
    Public _s療養食_日付リスト As String = ""

    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}

End Class
