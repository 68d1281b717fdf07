' Holds one monthly care schedule row, either plan or actual, and derives billing flags from the
' service type code and from the service-code name, whose parts are separated by "・". Many flags
' are not stored as fields: getters search 対象_サービスコード名称 for markers such as "・同" or "・欠". Setters
' rebuild that name and look up a matching 対象_サービスコード through Ver4対応_サービスコード, so setting such a
' flag can change the service code itself. Set中山間XX加算_月内統一 brings the values of a whole list of
' rows into line, and the last region gives month keys and dates for period checks.
Imports FCLib
Imports System.Reflection

Partial Public Class c月間DB_データ
    Implements IComparable, I介護スケジュール_初回加算

    Public ログ更新情報 As String

    ''' <summary>
    ''' Any value other than 実績 selects the plan table, so a caller cannot get a third table name.
    ''' </summary>
    Public Shared ReadOnly Property _TBL名(予定または実績 As FCLib.en.プランまたは実績) As String
        Get
            If 予定または実績 = FCLib.en.プランまたは実績.実績 Then
                Return "T_実績管理_居宅_月間"
            Else
                Return "T_予定管理_居宅月間"
            End If
        End Get
    End Property

    Public Property _医療_月間DB_データ As c医療_月間DB_データ
    ''' <summary>
    ''' True whenever a medical monthly row is attached; no other field is checked.
    ''' </summary>
    Public ReadOnly Property Is医療訪問看護スケジュール As Boolean
        Get
            Return _医療_月間DB_データ IsNot Nothing
        End Get
    End Property
    Public 更新キー As String
    Public ReadOnly Property レコード更新情報 As String
        Get
            Return mレコード更新情報
        End Get
    End Property

    Public ReadOnly Property Intサービス種類 As Integer
        Get
            Return fc.ToInt(対象_サービス種類, False)
        End Get
    End Property

    ''' <summary>
    ''' Takes the first two characters of the type code, so letter codes such as "A5" or "2A"
    ''' survive here even though Intサービス種類 cannot read them as numbers.
    ''' </summary>
    Public ReadOnly Property サービス種類 As String
        Get
            Return Left(対象_サービス種類, 2)
        End Get
    End Property

    Private mレコード更新情報 As String

    Public FK_利用者 As String
    Public サービス開始日時 As DateTime
    Public サービス終了日時 As DateTime
    Public 対象_サービスコード As String
    Public FK_サービス事業所 As String
    Public 対象_XX_サービス提供体制強化加算 As String
    Public 対象_XX_中山間地域事業所加算 As String
    Public 対象_XX_中山間地域利用者加算 As String
    Public 対象_XX_若年性認知症利用者受入加算 As String
    Public 対象_XX_通所_送迎減算 As String
    Public 対象_XX_介護職員処遇改善加算 As String
    Public 対象_XX_介護職員等特定処遇改善加算 As String
    ''' <summary>
    ''' Kept as the storage for 対象_XX_同一建物居住減算 for service types 15, 16, 65, 66, 72, 74, 76, 78, A5
    ''' and A6, saved with the prefix "同一：".
    ''' </summary>
    Public 対象_個別項目09 As String 'サービス事業所コード_訪問入浴_6        個別項目09:体制隠蔽
    Public 対象_個別項目15 As String
    Public 対象_個別項目18 As String
    Public 対象_個別項目20 As String ' display_居住減算
    Public 対象_個別項目21 As String
    Public 対象_個別項目22 As String

    Public 対象_XX_同一建物減算_1or2 As String

    ''' <summary>
    ''' Each pattern starts at Integer.MinValue instead of 0, so a pattern never assigned differs
    ''' from a stored 0.
    ''' </summary>
    Public 対象_訪問_初回加算_パターン As Integer = Integer.MinValue
    Public 対象_訪問_生活機能向上加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_若年性認知症利用者受入加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_サービス提供体制強化加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_運動器機能向上_パターン As Integer = Integer.MinValue
    Public 対象_通所_栄養改善_パターン As Integer = Integer.MinValue
    Public 対象_通所_口腔機能向上_パターン As Integer = Integer.MinValue
    Public 対象_通所_事業所評価_パターン As Integer = Integer.MinValue
    Public 対象_通所_同一建物減算_パターン As Integer = Integer.MinValue
    Public 対象_通所_選択的サービス複数実施_パターン As Integer = Integer.MinValue
    Public 対象_通所_生活向上グループ活動加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_生活機能向上加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_栄養スクリーニング加算_パターン As Integer = Integer.MinValue

    Public 対象_短期老健_個別リハ日付情報 As String
    Public 対象_XX_個別機能訓練加算日付情報 As String
    Public 対象_短期XX_療養食加算日付情報 As String
    Public 対象_通所_ADL値 As String
    Public 対象_通所_ADL値測定日 As DateTime
    Public VISIT登録番号 As String
    Public アサインPro実績_確認済フラグ As String
    Public FK_サテライト As Integer = Integer.MinValue
    Public 対象_XX_日割開始日 As Integer
    Public 対象_XX_日割終了日 As Integer
    Public 対象_総合事業_保険者番号 As String
    Public 対象_総合事業_オプションサービスコード As String
    Public 対象_総合事業_適用開始年月 As DateTime
    Public 課金_訪用_地域外交通費 As Integer
    Public 課金_通所_地域外送迎費 As Integer


    ''' <summary>
    ''' Declared Shadows, not Overrides, so this text appears only when the call goes through a
    ''' c月間DB_データ reference; through an Object reference the base ToString runs.
    ''' </summary>
    Public Shadows Function ToString() As String
        Return aDebugデータ内容 & " 更新キー:" & 更新キー & " ST:" & FK_サテライト
    End Function

    Public 課金情報_リスト As String
    Public 担当者_ID1 As String
    Public 担当者_ID2 As String
    Public 担当者_ID3 As String
    Public 担当者_ID4 As String

#Region "Highget A介護 idea45"
    Public HA_合成単位数 As Integer
    Public HA_実績フラグ As String
    Public HA_割当メッセージ As String
    Public HA_割当済みフラグ As String
    Public HA_個別展開済みフラグ As String
    Public HA_サービス提供記録簿有り As String
    Public HA_コメント As String
    Public HA_実績管理でデータ更新済 As String
    Public HA_追加サービスフラグ As String

    Public HA_初期ヘルパー１id As String
    Public HA_初期ヘルパー２id As String
    Public HA_変更直前ヘルパー１id As String
    Public HA_変更直前ヘルパー２id As String
    Public HA_交通費 As Integer
    Public HA_ヘルパー２id_交通費 As Integer
#End Region
    Private mIs提供票で仮の新規スケジュール As Boolean = False
    Private mIsLoad_Ado As Boolean = False

    Private mPK_XX居宅月間 As String
    Private mFK_XXメイン As String
    Private m氏名_カナ As String
    Private m対象_7X_月１回_緊急時訪問 As String
    Private m対象_7X_月１回_特別管理 As String
    Private m対象_13_月１回_緊急時訪問 As String
    Private m対象_13_月１回_特別管理 As String
    Private m対象_13_月１回_退院時共同指導加算_加減算設定 As String
    Private m対象_63_月１回_退院時共同指導加算_加減算設定 As String
    Private m対象_14_月単位_退院日 As DateTime
    Private m対象_16_月単位_退院日 As DateTime
    Private m対象_61_月単位_訪問介護費区分 As String
    Private m対象_61_月単位_給付単位_日割有無 As Boolean
    Private m対象_63_月１回_緊急時訪問 As String
    Private m対象_63_月１回_特別管理 As String
    Private m対象_64_月単位_退院日 As DateTime
    Private m対象_65_月単位_減算指定 As String
    Private m対象_65_月単位_給付単位_日割有無 As Boolean
    Private m対象_A5_月単位_減算指定 As String
    Private m対象_A5_月単位_給付単位_日割有無 As Boolean
    Private m対象_A6_月単位_減算指定 As String
    Private m対象_A6_月単位_給付単位_日割有無 As Boolean
    Private m対象_66_月単位_減算指定 As String
    Private m対象_66_月単位_給付単位_日割有無 As Boolean
    Private m対象_71_月単位_給付単位_日割有無 As Boolean
    Private m対象_7X_月単位_減算指定 As String
    Private m対象_7X_月単位_給付単位_日割有無 As Boolean
    Private m対象_75_月単位_減算指定 As String
    Private m対象_75_月単位_給付単位_日割有無 As Boolean
    Private mIs削除済みスケジュール As Boolean
    Private mIs新規スケジュール As Boolean

    ''' <summary>
    ''' Starts as an empty array, so code that walks it gets zero items instead of Nothing.
    ''' </summary>
    Private Shared mPublicFieldList As FieldInfo() = New FieldInfo() {}

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Works in two passes. The first pass feeds every row's facility, service type and current
    ''' flags into 中山間XX加算_データ.Add. The second pass uses Find with the same facility and service
    ''' type and writes "2.該当" or "1.非該当" back to each row. Rows for which Find returns the same
    ''' entry get identical values. Rows with no entry are left unchanged.
    ''' </summary>
    Public Shared Sub Set中山間XX加算_月内統一(ioリスト As List(Of c月間DB_データ))
        Dim w中山間XX加算_データ As New List(Of c月間DB_データ.中山間XX加算_データ)()
        For Each itm In ioリスト
            c月間DB_データ.中山間XX加算_データ.Add(w中山間XX加算_データ, itm.FK_サービス事業所, itm.対象_サービス種類, itm.Is中山間地域事業所, itm.Is中山間地域利用者)
        Next
        For Each itm In ioリスト
            Dim w = c月間DB_データ.中山間XX加算_データ.Find(w中山間XX加算_データ, itm.FK_サービス事業所, itm.対象_サービス種類)
            If w IsNot Nothing Then
                itm.対象_XX_中山間地域事業所加算 = CStr(IIf(w.Is事業所加算あり, "2.該当", "1.非該当"))
                ' With this debug setting on, the user-level flag is left as it is and only the
                ' facility flag is rewritten.
                If FCLib.PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                    '対象_XX_中山間地域利用者加算にnullはない
                Else
                    itm.対象_XX_中山間地域利用者加算 = CStr(IIf(w.Is利用者加算あり, "2.該当", "1.非該当"))
                End If
            End If
        Next
    End Sub

    '中山間地域事業所加算
    Public ReadOnly Property Is中山間地域事業所 As Boolean
        Get
            ' A flag counts as set only when fc.ToInt on the stored text gives 2, as in "2.該当";
            ' any other value counts as not set.
            Return 2 = fc.ToInt(対象_XX_中山間地域事業所加算, False)
        End Get
    End Property
    '中山間地域利用者加算
    Public ReadOnly Property Is中山間地域利用者 As Boolean
        Get
            Return 2 = fc.ToInt(対象_XX_中山間地域利用者加算, False)
        End Get
    End Property

    Public ReadOnly Property Is若年性認知症受入加算 As Boolean
        Get
            Return 2 = fc.ToInt(対象_XX_若年性認知症利用者受入加算, False)
        End Get
    End Property

    Public ReadOnly Property val通所_送迎減算 As en.送迎減算
        Get
            ' Codes map as follows: 1 gives なし, 2 gives 迎えのみ, 3 gives 送りのみ and 4 gives 送迎.
            ' Anything else, including an empty field, gives 不明.
            If 1 = fc.ToInt(対象_XX_通所_送迎減算, False) Then
                Return en.送迎減算.なし
            ElseIf 4 = fc.ToInt(対象_XX_通所_送迎減算, False) Then
                Return en.送迎減算.送迎
            ElseIf 2 = fc.ToInt(対象_XX_通所_送迎減算, False) Then
                Return en.送迎減算.迎えのみ
            ElseIf 3 = fc.ToInt(対象_XX_通所_送迎減算, False) Then
                Return en.送迎減算.送りのみ
            Else
                Return en.送迎減算.不明
            End If
        End Get
    End Property

    Public ReadOnly Property 対象_XX_減算指定 As String
        Get
            ' For A6, the reduction comes from the A6 helper, which uses the start date and
            ' service code; a null or empty answer becomes "なし" and the name-marker checks below
            ' are skipped.
            If Me.サービス種類 = "A6" Then
                Dim w As String = c月間スケジュールA6_通所型サービス独自.get対象_XX_減算指定_A6(Me.サービス開始日時, Me.対象_サービスコード)
                If String.IsNullOrEmpty(w) Then Return "なし"
                Return w

            End If

            ' These specific markers must be tested before the general "・欠" check further down,
            ' because "・欠３" also contains "・欠" and would otherwise return "職員欠員".
            If 23 = Me.Intサービス種類 OrElse 26 = Me.Intサービス種類 Then 'サービス種類コードフォーマットにより_半角数字２桁とする
                If (0 < InStr(Me.対象_サービスコード名称, "・欠３")) Then
                    Return "a.正看比率20%未満"
                ElseIf (0 < InStr(Me.対象_サービスコード名称, "・欠４")) Then
                    Return "b.僻地計画届出あり医師60%未満"
                ElseIf (0 < InStr(Me.対象_サービスコード名称, "・欠５")) Then
                    Return "c.僻地計画届出なし医師60%未満"
                End If
            End If
            If Me.サービス種類 = "2A" OrElse Me.サービス種類 = "2B" Then 'サービス種類コードフォーマットにより_半角数字２桁とする
                If (0 < InStr(Me.対象_サービスコード名称, "・欠３")) Then
                    Return "a.正看比率20%未満"
                End If
            End If
            ' The personnel check runs before the capacity check, so a name carrying both markers
            ' reports "職員欠員".
            If 0 < InStr(Me.対象_サービスコード名称, "・人欠") OrElse 0 < InStr(Me.対象_サービスコード名称, "・欠") Then '人員欠
                Return "職員欠員"
            ElseIf 0 < InStr(Me.対象_サービスコード名称, "・定超") OrElse 0 < InStr(Me.対象_サービスコード名称, "・超") Then
                Return "定員超過"
            End If
            Return "なし"
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes 対象_個別項目01, so the two names share one stored value.
    ''' </summary>
    Public Property 対象_11_介護内容区分 As String
        Get
            Return Me.対象_個別項目01
        End Get
        Set(value As String)
            Me.対象_個別項目01 = value
        End Set
    End Property

    Public ReadOnly Property Is居住スケジュール As Boolean
        Get
            ' 2A and 2B are rejected by text first; only then is the code tested numerically,
            ' where 1 through 10 count as residential, for example "05".
            If "2A" = Mid(Me.対象_サービス種類, 1, 2) OrElse "2B" = Mid(Me.対象_サービス種類, 1, 2) Then
                Return False
            End If
            Select Case fc.ToInt(Me.対象_サービス種類, False)
                Case 1 To 10
                    Return True
            End Select
            Return False
        End Get
    End Property

    Public ReadOnly Property Is居住スケジュール_在室中 As Boolean
        Get
            Select Case fc.ToInt(Me.対象_サービス種類, False)
                Case 5
                    Return True
            End Select
            Return False
        End Get
    End Property

    Public Property 対象_XX_同一建物居住減算 As String
        Get
            ' For these types, the value lives in 対象_個別項目20 with its "同一：" prefix removed, for
            ' example "同一：2.該当" reads back as "2.該当".
            If 15 = Me.Intサービス種類 OrElse 16 = Me.Intサービス種類 OrElse 72 = Me.Intサービス種類 OrElse 74 = Me.Intサービス種類 OrElse 76 = Me.Intサービス種類 OrElse 65 = Me.Intサービス種類 OrElse 66 = Me.Intサービス種類 OrElse 78 = Me.Intサービス種類 OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
                Return Replace(Me.対象_個別項目20, "同一：", "")
            End If
            ' For 73, 75 and 77, the flag is the second-to-last character of the name's first
            ' part. For example, in "ＡＢ２Ｃ・日割" the "・" is at position 5, so wLen becomes 4 and the
            ' character at position 3 is "２", which gives "2.該当". A name shorter than 2 characters
            ' gives "1.非該当".
            If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse 77 = Me.Intサービス種類 Then
                Dim wLen As Integer
                Dim r = "1.非該当"
                wLen = Len(Me.対象_サービスコード名称)
                If 2 <= wLen Then
                    If 0 < InStr(Me.対象_サービスコード名称, "・") Then
                        wLen = InStr(Me.対象_サービスコード名称, "・") - 1

                    End If
                    If "２" = Mid(Me.対象_サービスコード名称, wLen - 1, 1) Then
                        r = "2.該当"
                    End If
                End If
                Return r
            End If
            ' For all other types, the flag is set exactly when the name contains the "・同"
            ' segment.
            Return CStr(IIf((0 < InStr(Me.対象_サービスコード名称, "・同")), "2.該当", "1.非該当"))
        End Get
        Set(value As String)
            ' Mirrors the getter: the value is stored in 対象_個別項目20 with the "同一：" prefix, and the
            ' service code is not touched.
            If 15 = Me.Intサービス種類 OrElse 16 = Me.Intサービス種類 OrElse 72 = Me.Intサービス種類 OrElse 74 = Me.Intサービス種類 OrElse 76 = Me.Intサービス種類 OrElse 65 = Me.Intサービス種類 OrElse 66 = Me.Intサービス種類 OrElse 78 = Me.Intサービス種類 OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
                Me.対象_個別項目20 = "同一：" & value
                Return
            End If

            ' Splits the name into parts on "・"; each branch below edits this list, and
            ' s_setサービスコード名称_リストから rejoins it and looks up the new service code.
            Dim wサービスコード名称_リスト As New List(Of String)(Split(Me.対象_サービスコード名称, "・"))
            If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse 77 = Me.Intサービス種類 Then
                If 2 <= Len(Me.対象_サービスコード名称) Then
                    Dim wB = "１"
                    If cVal.Is該当(value) Then
                        wB = "２"
                    End If
                    ' Replaces only the second-to-last character of the first part and keeps the
                    ' rest. For example, with "ＡＢ１Ｃ・日割" the first part has length 4, so the result
                    ' is "ＡＢ" + wB + "Ｃ・日割". This is the same position the getter reads.
                    Me.対象_サービスコード名称 = Mid(wサービスコード名称_リスト(0), 1, Len(wサービスコード名称_リスト(0)) - 2) & wB & Mid(Me.対象_サービスコード名称, Len(wサービスコード名称_リスト(0)))
                Else
                    fc._Assert(False, "サービスコード名称 が不正(" & Me.対象_サービスコード名称 & ")")
                End If
                Return
            End If

            ' Any value whose number is not 2 is treated as "not applicable" and removes the first
            ' part that contains "同".
            If 2 <> fc.ToInt(value, False) Then
                '該当しない
                For Each w単位 In wサービスコード名称_リスト
                    If (0 < InStr(w単位, "同")) Then
                        wサービスコード名称_リスト.Remove(w単位)
                        ' Leaving the loop right after Remove is required, because continuing a
                        ' For Each over a list it has just changed would throw.
                        Exit For
                    End If
                Next

            Else
                ' If the name already contains "同", it is left unchanged so that a second
                ' reduction part is not added.
                If 0 < InStr(Me.対象_サービスコード名称, "同") Then Return

                ' Ten empty entries are appended so that Insert at index 1 or 2 stays in range
                ' even for a name with one part. Empty entries are dropped again when the list is
                ' rejoined.
                For i = 1 To 10
                    wサービスコード名称_リスト.Add("")
                Next
                '該当
                If 11 = Me.Intサービス種類 Then
                    ' When the name already carries the reduction text for the service-responsible
                    ' person (which depends on the date), the "同" part goes one place later, at
                    ' index 2 instead of 1.
                    If 0 < InStr(Me.対象_サービスコード名称, Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(Me.サービス開始日時)) Then
                        wサービスコード名称_リスト.Insert(2, "同")
                    Else
                        wサービスコード名称_リスト.Insert(1, "同")
                    End If
                ElseIf 61 = Me.Intサービス種類 Then
                    If 0 < InStr(Me.対象_サービスコード名称, Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(Me.サービス開始日時)) Then
                        wサービスコード名称_リスト.Insert(2, "同一")
                    Else
                        wサービスコード名称_リスト.Insert(1, "同一")
                    End If
                ElseIf "A1" = Mid(Me.対象_サービス種類, 1, 2) OrElse "A2" = Mid(Me.対象_サービス種類, 1, 2) Then
                    If 0 < InStr(Me.対象_サービスコード名称, Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(Me.サービス開始日時)) Then
                        wサービスコード名称_リスト.Insert(2, "同一")
                    Else
                        wサービスコード名称_リスト.Insert(1, "同一")
                    End If
                Else
                    If 12 = Me.Intサービス種類 OrElse 62 = Me.Intサービス種類 OrElse 14 = Me.Intサービス種類 OrElse 64 = Me.Intサービス種類 Then
                        ' Add puts "同一" after the ten blanks, but the blanks are skipped on
                        ' rejoin, so it ends up as the last part of the name.
                        wサービスコード名称_リスト.Add("同一")
                    ElseIf 13 = Me.Intサービス種類 OrElse 63 = Me.Intサービス種類 Then
                        If 0 < InStr(Me.対象_サービスコード名称, "准") OrElse 0 < InStr(Me.対象_サービスコード名称, "２超") Then
                            wサービスコード名称_リスト.Insert(2, "同")
                        Else
                            wサービスコード名称_リスト.Insert(1, "同")
                        End If
                    ElseIf 73 = Me.Intサービス種類 Then
                        Dim w = "同一"
                        If 0 < InStr(Me.対象_サービスコード名称, "日割") Then
                            If 0 < InStr(Me.対象_サービスコード名称, "欠") OrElse 0 < InStr(Me.対象_サービスコード名称, "超") Then
                                w = "同"
                            End If
                        End If
                        If 0 < InStr(Me.対象_サービスコード名称, "欠") OrElse 0 < InStr(Me.対象_サービスコード名称, "超") Then
                            wサービスコード名称_リスト.Insert(2, w)
                        Else
                            wサービスコード名称_リスト.Insert(1, w)
                        End If
                    ElseIf 75 = Me.Intサービス種類 Then
                        Dim w = "同一"
                        If 0 < InStr(Me.対象_サービスコード名称, "日割") Then
                            w = "同"
                        End If
                        If 0 < InStr(Me.対象_サービスコード名称, "欠") OrElse 0 < InStr(Me.対象_サービスコード名称, "超") Then
                            wサービスコード名称_リスト.Insert(2, w)
                        Else
                            wサービスコード名称_リスト.Insert(1, w)
                        End If
                    ElseIf 71 = Me.Intサービス種類 Then
                        Dim w = "同一"
                        wサービスコード名称_リスト.Insert(1, w)
                    End If
                End If
            End If
            Me.s_setサービスコード名称_リストから(wサービスコード名称_リスト, "", value)
        End Set
    End Property

    ''' <summary>
    ''' Stores the value directly in 対象_XX_同一建物減算_1or2, with no parsing or conversion.
    ''' </summary>
    Public Property 対象_XX_同一建物居住減算_20人以上or50人以上 As String
        Get
            Return Me.対象_XX_同一建物減算_1or2
        End Get
        Set(value As String)
            Me.対象_XX_同一建物減算_1or2 = value
        End Set
    End Property

    Public Property 対象_加減算M_同一建物居住減算 As String
        Get
            ' Types 11–14, 31, 34, 62–64 and 71 use the stored 1or2 field. Every other type goes
            ' through 対象_XX_同一建物居住減算, which may parse or rewrite the service-code name.
            Select Case Mid(Me.対象_サービス種類, 1, 2)
                Case "11", "12"
                    Return Me.対象_XX_同一建物居住減算_20人以上or50人以上
                Case "13", "14"
                    Return Me.対象_XX_同一建物居住減算_20人以上or50人以上
                Case "62", "63", "64"
                    Return Me.対象_XX_同一建物居住減算_20人以上or50人以上
                Case "71"
                    Return Me.対象_XX_同一建物居住減算_20人以上or50人以上
                Case "31", "34"
                    Return Me.対象_XX_同一建物居住減算_20人以上or50人以上
                Case Else
                    Return Me.対象_XX_同一建物居住減算
            End Select
        End Get
        Set(value As String)
            Select Case Mid(Me.対象_サービス種類, 1, 2)
                Case "11", "12"
                    Me.対象_XX_同一建物居住減算_20人以上or50人以上 = value : Return
                Case "13", "14"
                    Me.対象_XX_同一建物居住減算_20人以上or50人以上 = value : Return
                Case "62", "63", "64"
                    Me.対象_XX_同一建物居住減算_20人以上or50人以上 = value : Return
                Case "71"
                    Me.対象_XX_同一建物居住減算_20人以上or50人以上 = value : Return

                Case "31", "34"
                    Me.対象_XX_同一建物居住減算_20人以上or50人以上 = value : Return
                Case Else
                    Me.対象_XX_同一建物居住減算 = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Joins the non-empty entries with "・", for example {"Ａ", "", "同"} becomes "Ａ・同". It then asks
    ''' for the code that matches this name under the start date and two-character type. The code
    ''' and name are both changed only when a code is found; otherwise the assertion fires and both
    ''' fields keep their old values.
    ''' </summary>
    Private Sub s_setサービスコード名称_リストから(iサービスコード名称_リスト As List(Of String), iプロパティ名 As String, value As String)
        Dim wサービスコード As String = ""
        Dim wサービスコード名称 As String = ""

        For Each w単位 In iサービスコード名称_リスト
            If "" = w単位 Then

            Else
                If "" <> wサービスコード名称 Then
                    wサービスコード名称 &= "・"
                End If
                wサービスコード名称 &= w単位
            End If
        Next
        ' iプロパティ名 and value are used only in the assertion message and do not affect the lookup.
        wサービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(Me.サービス開始日時, Mid(Me.対象_サービス種類, 1, 2), wサービスコード名称)
        If "" <> wサービスコード Then
            Me.対象_サービスコード = wサービスコード
            Me.対象_サービスコード名称 = wサービスコード名称
        Else
            fc._Assert(False, "サービス名称取得不可<" & iプロパティ名 & "> 名称：" & Me.対象_サービスコード名称 & " 値：" & value)
        End If
    End Sub

#Region "I介護スケジュール_初回加算"
    Public ReadOnly Property Is同一建物居住減算 As Boolean
        Get
            ' Stored values 2 and 3 both count as a reduction; the number is read with fc.ToInt
            ' from the text.
            Return (2 = fc.ToInt(Me.対象_XX_同一建物居住減算, False) OrElse 3 = fc.ToInt(Me.対象_XX_同一建物居住減算, False))
        End Get
    End Property
    Public ReadOnly Property 対象_11_サービス提供責任者減算 As String
        Get
            ' Looks for the date-dependent reduction text with a "・" in front of it, so the same
            ' text at the very start of the name does not count.
            Return CStr(IIf((0 < InStr(対象_サービスコード名称, "・" & Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(Me.サービス開始日時))), "2.該当", "1.非該当"))
        End Get
    End Property
#End Region

#Region "月単位・日付グループ（期間チェック用）"
    ''' <summary>
    ''' 期間チェック（初期加算30日超え、同一建物日割と月単位の重複など）でスケジュールをまとめる単位。
    ''' サービス開始日時の年月（yyyyMM）で、同じ月のスケジュールが一つのグループになる。
    ''' </summary>
    Public ReadOnly Property 日付グループID As String
        Get
            ' The year and month are padded to six digits, so rows from the same month share a key
            ' and the keys sort as text in date order.
            Return fc.d日付関係.西暦YM_Int(Me.サービス開始日時).ToString("000000")
        End Get
    End Property

    ''' <summary>並べ替え用：サービスを提供し始める日（サービス開始日時の日付部分）。</summary>
    Public ReadOnly Property サービス提供開始日 As Date
        Get
            Return Me.サービス開始日時.Date
        End Get
    End Property

    ''' <summary>
    ''' 給付額（サービスコードの適用開始年月）の判定に使う日時。日割のスケジュールは日割開始日、
    ''' それ以外はサービス開始日時。
    ''' </summary>
    Public ReadOnly Property サービス_給付額開始日時 As Date
        Get
            ' Used only when a daily start day is set and the start date is not null. The day is
            ' clamped to the month length, for example a start day of 31 in a 30-day month gives
            ' day 30.
            If 0 < Me.対象_XX_日割開始日 AndAlso Not mAdo.isNullDate(Me.サービス開始日時) Then
                Return New Date(Me.サービス開始日時.Year, Me.サービス開始日時.Month, Math.Min(Me.対象_XX_日割開始日, Date.DaysInMonth(Me.サービス開始日時.Year, Me.サービス開始日時.Month)))
            End If
            Return Me.サービス開始日時
        End Get
    End Property

    ''' <summary>
    ''' 定期巡回（76）の同一建物減算（日割）行なら、その日割開始日。それ以外は0。
    ''' </summary>
    Public ReadOnly Property 対象_81_定期巡回_同一建物_日割 As Integer
        Get
            If Me.Is地域密着型_7X_同一建物減算日割行 Then
                ' Math.Max makes the result at least 1, so a qualifying row never returns 0, even
                ' when 対象_XX_日割開始日 holds 0 or less.
                Return Math.Max(Me.対象_XX_日割開始日, 1)
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' 月単位で算定するスケジュール（日割ではないもの）。小規模系・定期巡回・複合型（en.月単位_サービス種類）、
    ''' 訪問型A1/A2・通所型A5/A6の月単位、総合事業独自定率定額の月単位。
    ''' </summary>
    Public ReadOnly Property Is月単位 As Boolean
        Get
            ' Any daily start day wins over everything else: such a row is never monthly, even if
            ' its type is in the monthly enum.
            If 0 < Me.対象_XX_日割開始日 Then Return False
            ' Checks whether the numeric type is a member of the en.月単位_サービス種類 enum. Letter codes
            ' read as numbers fall through to the text cases below, which are decided by their own
            ' helper methods.
            If System.Enum.IsDefined(GetType(en.月単位_サービス種類), Me.Intサービス種類) Then Return True
            Select Case Me.サービス種類
                Case "A1", "A2"
                    Return Me.Is訪問型サービスA1A2_月単位()
                Case "A5", "A6"
                    Return Me.Is通所型サービスA5A6_月単位()
                Case "A3", "A4", "A7", "A8"
                    Return Me.Is総合事業独自定率定額_月単位()
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' 本体サービスを持たず、月単位の減算だけを表す独立行（Is地域密着型_7X_減算独立行）。
    ''' </summary>
    Public ReadOnly Property Is月単位のみ As Boolean
        Get
            Return Me.Is地域密着型_7X_減算独立行
        End Get
    End Property

    ''' <summary>
    ''' 本体サービスとは別に算定されるスケジュール（単独算定可能な加算行）。通所型の区分を
    ''' 他の行から取るときに除く。
    ''' </summary>
    Public ReadOnly Property Is外部算定 As Boolean
        Get
            Return Me.Is単独算定可能スケジュール
        End Get
    End Property

    ''' <summary>
    ''' 日付を持たない（システムが置いた空の日付の）スケジュール。利用者の情報を他の行へ反映するときに除く。
    ''' </summary>
    Public ReadOnly Property Isシステム日付 As Boolean
        Get
            ' True when the start date is the null date, so such rows have no real schedule day.
            Return mAdo.isNullDate(Me.サービス開始日時)
        End Get
    End Property

    ''' <summary>DBから読み込まれ、削除されていない実績（アサイン情報の引継ぎ元になる）。</summary>
    Public ReadOnly Property IsサービスDB実績_ある As Boolean
        Get
            ' Needs both conditions: the row was loaded from the database and has not been marked
            ' deleted; a newly created row always gives False.
            Return Me.IsLoad AndAlso Not Me.Is削除済みスケジュール
        End Get
    End Property

    ''' <summary>医療保険の訪問看護（レセプト）の行。医療訪問看護の色で描く。</summary>
    Public ReadOnly Property Is訪看レセプトの行 As Boolean
        Get
            ' Depends only on whether a medical monthly row is attached, the same test as
            ' Is医療訪問看護スケジュール.
            Return Me.Is医療訪問看護スケジュール
        End Get
    End Property
#End Region
End Class
