' Exposes the per-item settings of a monthly care record as properties keyed to the record's
' service type. Most read-write properties store their value in one of the generic 対象_個別項目NN text
' slots, with a short label and full-width colon put in front. Their getters strip that label back
' off with Replace. Several slots are shared by properties for different service types, so
' Intサービス種類 (or the first two characters of 対象_サービス種類) decides which reading applies. Read-only
' properties instead derive a coded choice such as "2.該当" by searching 対象_サービスコード名称 for keywords,
' and the 過少 reduction setter rewrites that name itself.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c月間DB_データ
    Implements IComparable

    Implements I介護スケジュール_初回加算

#Region "プロパティを利用して設定する(回数複数を表現するもの)"

    ''' <summary>
    ''' Guarded on type 21 or 24 in both directions: for any other type the getter returns "" and
    ''' the setter leaves 対象_個別項目15 untouched, so a value assigned on another type is dropped
    ''' without notice.
    ''' </summary>
    Public Property 対象_短期_共生型() As String
        Get
            If (21 = Intサービス種類) Or (24 = Intサービス種類) Then
                Return Replace(対象_個別項目15, "共生：", "")
            End If
            Return ""
        End Get

        Set(ByVal value As String)
            If (21 = Intサービス種類) Or (24 = Intサービス種類) Then
                対象_個別項目15 = "共生：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same guarded pattern on slot 16; for example, setting "2" on type 24 stores "定員：2", and
    ''' reading it back strips the label to give "2".
    ''' </summary>
    Public Property 対象_短期_定員数区分() As String
        Get
            If (21 = Intサービス種類) Or (24 = Intサービス種類) Then
                Return Replace(対象_個別項目16, "定員：", "")
            End If
            Return ""
        End Get

        Set(ByVal value As String)
            If (21 = Intサービス種類) Or (24 = Intサービス種類) Then
                対象_個別項目16 = "定員：" & value
            End If
        End Set
    End Property


    ''' <summary>
    ''' No type guard here: the getter returns slot 06 with every "維Ⅰ：" removed. A slot 06 written
    ''' by another property (such as "医連：…" or "マネ：…") therefore comes back unchanged, label
    ''' included.
    ''' </summary>
    Public Property 対象_22_療養体制維持特別加算Ⅰ() As String
        Get
            Return Replace(対象_個別項目06, "維Ⅰ：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目06 = "維Ⅰ：" & value
        End Set
    End Property

    ''' <summary>
    ''' Kept in slot 21, apart from the Ⅰ flag in slot 06, so both levels can be held on one record.
    ''' </summary>
    Public Property 対象_22_療養体制維持特別加算Ⅱ() As String
        Get
            Return Replace(対象_個別項目21, "維Ⅱ：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目21 = "維Ⅱ：" & value
        End Set
    End Property


    Public Property 対象_22_認知症ケア() As String
        Get
            Return Replace(対象_個別項目07, "認ケ：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目07 = "認ケ：" & value
        End Set
    End Property

    ''' <summary>
    ''' Slot 09 is also written by the 夜間 and 支援 properties; this getter strips only "個リ：" and
    ''' applies to any service type.
    ''' </summary>
    Public Property 対象_22_個別リハ() As String
        Get
            Return Replace(対象_個別項目09, "個リ：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目09 = "個リ：" & value
        End Set
    End Property

    Public Property 対象_22_重度療養管理加算() As String
        Get
            If 22 = Intサービス種類 Then
                ' Unlike the other 22 getters, the label must actually be present: a slot 11
                ' without "重度：" reads as "" rather than as its raw text.
                If (0 < InStr(対象_個別項目11, "重度：")) Then
                    Return Replace(対象_個別項目11, "重度：", "")
                End If
                Return ""
            End If
            Return "" '22以外の時、"重度："項目が、2220 居宅療養の「内容」項目と重複するため。

        End Get
        Set(ByVal value As String)
            If 22 = Intサービス種類 Then
                対象_個別項目11 = "重度：" & value
            End If
        End Set
    End Property

    Public Property 対象_22_在宅復帰在宅療養支援機能加算() As String
        Get
            Return Replace(対象_個別項目12, "在宅：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目12 = "在宅：" & value
        End Set
    End Property

    ''' <summary>
    ''' Slot 09 is read as 夜間 only for types 27 and 28, so the same slot can hold 個リ or 支援 data on
    ''' other types without showing up here.
    ''' </summary>
    Public Property 対象_27_夜間看護体制加算() As String
        Get
            If (27 = Intサービス種類) Or (28 = Intサービス種類) Then
                Return Replace(対象_個別項目09, "夜間：", "")
            End If
            Return ""
        End Get

        Set(ByVal value As String)
            If (27 = Intサービス種類) Or (28 = Intサービス種類) Then
                対象_個別項目09 = "夜間：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unguarded reader of slot 06, the same slot used by 維Ⅰ, マネ and 選択; the result is meaningful
    ''' only when this label was the one written.
    ''' </summary>
    Public Property 対象_3X_医療連携() As String
        Get
            Return Replace(対象_個別項目06, "医連：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目06 = "医連：" & value
        End Set
    End Property

    ''' <summary>
    ''' Types 38 and 39 only; the getter returns "" elsewhere and the setter ignores the value.
    ''' </summary>
    Public Property 対象_3X_夜間支援体制加算() As String
        Get
            If (38 = Intサービス種類) Or (39 = Intサービス種類) Then
                Return Replace(対象_個別項目09, "支援：", "")
            End If
            Return ""
        End Get

        Set(ByVal value As String)
            If (38 = Intサービス種類) Or (39 = Intサービス種類) Then
                対象_個別項目09 = "支援：" & value
            End If
        End Set
    End Property

#End Region

#Region "プロパティを利用して設定する(ラジオボタンを表現するもの)"

    ''' <summary>
    ''' These three 介護費区分 properties read and write slot 01 raw, with no label, so the stored text
    ''' is exactly the string assigned and all three show the same value.
    ''' </summary>
    Public Property 対象_61_予防訪問介護_介護費区分() As String
        Get
            Return 対象_個別項目01
        End Get
        Set(ByVal value As String)
            対象_個別項目01 = value
        End Set
    End Property

    Public Property 対象_A1_訪問型サービスみなし_介護費区分() As String
        Get
            Return 対象_個別項目01
        End Get
        Set(ByVal value As String)
            対象_個別項目01 = value
        End Set
    End Property

    Public Property 対象_A2_訪問型サービス独自_介護費区分() As String
        Get
            Return 対象_個別項目01
        End Get
        Set(ByVal value As String)
            対象_個別項目01 = value
        End Set
    End Property

    Public ReadOnly Property 対象_62_介護職員２人() As String
        Get
            ' Derived, not stored: "2.該当" whenever the service-code name contains "・職員", otherwise
            ' "1.非該当", for every service type. IIf yields an Object that Option Strict Off lets
            ' convert to String.
            Return (IIf(0 < InStr(対象_サービスコード名称, "・職員"), "2.該当", "1.非該当"))
        End Get
    End Property

    Public Property 対象_64_集中リハビリ() As String
        Get
            Return Replace(対象_個別項目01, "集中：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目01 = "集中：" & value
        End Set
    End Property

#Region "（介護予防）通所リハビリテーション"
    ''' <summary>
    ''' Slot 05 with label "関無："; the 65 group-activity property also writes slot 05 under "生活：".
    ''' </summary>
    Public Property 対象_64_医師が計画作成に関わっていない減算() As String
        Get
            Return Replace(対象_個別項目05, "関無：", "")
        End Get
        Set(ByVal value As String)
            対象_個別項目05 = "関無：" & value
        End Set
    End Property

    Public Property 対象_64_リハビリマネジメント加算() As String
        Get
            ' Guarded on type 64 because slot 06 carries other labels on 22, 3X and 65/66 records.
            If 64 = Intサービス種類 Then
                Return Replace(対象_個別項目06, "マネ：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If 64 = Intサービス種類 Then
                対象_個別項目06 = "マネ：" & value
            End If
        End Set
    End Property
#End Region

#Region "（介護予防）通所介護／第一号通所事業（生活機能向上）"
    Public Property 対象_6X_運動器機能() As String
        Get
            ' Applies to numeric types 65 and 66, or to a string service type starting with "A5"
            ' or "A6". The Or terms are evaluated fully, then OrElse short-circuits the two Mid
            ' checks.
            If (65 = Intサービス種類) Or (66 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                Return Replace(対象_個別項目01, "運動：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (65 = Intサービス種類) Or (66 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                対象_個別項目01 = "運動：" & value
            End If
        End Set
    End Property

    Public Property 対象_6X_栄養改善() As String
        Get
            If (65 = Intサービス種類) Or (66 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                Return Replace(対象_個別項目02, "栄養：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (65 = Intサービス種類) Or (66 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                対象_個別項目02 = "栄養：" & value
            End If
        End Set
    End Property

    Public Property 対象_6X_口腔機能向上() As String
        Get
            ' Getter guarded by the same 65/66/A5/A6 test as the properties above, reading slot
            ' 03.
            If (65 = Intサービス種類) Or (66 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                Return Replace(対象_個別項目03, "口腔：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            対象_個別項目03 = "口腔：" & value
        End Set
    End Property

    Public Property 対象_6X_事業所評価() As String
        Get
            ' This check additionally accepts type 64, unlike the three 6X getters before it.
            If (64 = Intサービス種類) Or (65 = Intサービス種類) Or (66 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                Return Replace(対象_個別項目04, "評価：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            対象_個別項目04 = "評価：" & value
        End Set
    End Property

#End Region

    Public Property 対象_65_生活機能向上グループ活動加算() As String
        Get
            ' Type 66 is not part of this guard, although it is for the other 6X additions.
            If (65 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                Return Replace(対象_個別項目05, "生活：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (65 = Intサービス種類) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                対象_個別項目05 = "生活：" & value
            End If
        End Set
    End Property

    Public Property 対象_A5_生活機能向上グループ活動加算() As String
        Get
            ' Delegates to the 65 property, so its 65/A5/A6 guard and slot 05 storage apply here
            ' too.
            Return Me.対象_65_生活機能向上グループ活動加算
        End Get
        Set(ByVal value As String)
            Me.対象_65_生活機能向上グループ活動加算 = value
        End Set
    End Property

    Public Property 対象_A6_生活機能向上グループ活動加算() As String
        Get
            ' Same delegation as the A5 variant; both aliases and the 65 property share one stored
            ' value.
            Return Me.対象_65_生活機能向上グループ活動加算
        End Get
        Set(ByVal value As String)
            Me.対象_65_生活機能向上グループ活動加算 = value
        End Set
    End Property

    Public Property 対象_6X_選択的サービス複数実施加算() As String
        Get
            ' And binds tighter than OrElse, so 65–66 is tested as one range term. Outside these
            ' types the getter returns "1.非該当" rather than "", so callers always get a radio
            ' value.
            If (65 <= Intサービス種類) And (Intサービス種類 <= 66) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                Return Replace(対象_個別項目06, "選択：", "")
            End If
            Return "1.非該当"
        End Get
        Set(ByVal value As String)
            If (65 <= Intサービス種類) And (Intサービス種類 <= 66) OrElse ("A5" = Mid(対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(対象_サービス種類, 1, 2)) Then
                対象_個別項目06 = "選択：" & value
            End If
        End Set
    End Property

#Region "3X 療養管理"
    ''' <summary>
    ''' The checks run in order, and the first keyword found wins. A name containing both "薬剤師" and
    ''' "看護" yields "3.薬剤師"; "1.医師" is the fallback only when none of the five keywords appears.
    ''' </summary>
    Public ReadOnly Property 対象_3X_療養管理_資格者区分() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                If (0 < InStr(対象_サービスコード名称, "歯科医師")) Then
                    Return ("2.歯科医師")
                End If
                If (0 < InStr(対象_サービスコード名称, "薬剤師")) Then
                    Return ("3.薬剤師")
                End If
                If (0 < InStr(対象_サービスコード名称, "管理栄養士")) Then
                    Return ("4.管理栄養士")
                End If
                If (0 < InStr(対象_サービスコード名称, "歯科衛生士")) Then
                    Return ("5.歯科衛生士等")
                End If
                If (0 < InStr(対象_サービスコード名称, "看護")) Then
                    Return ("6.看護職員")
                End If
                Return ("1.医師")
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property 対象_3X_療養管理_指導費区分() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                Dim s, s2 As String
                Dim b1, b2 As Integer
                ' The Boolean comparison is stored in an Integer (True becomes -1), and IIf treats
                ' any nonzero value as true. If both a Ⅰ and a Ⅱ keyword occur, (Ⅰ) takes
                ' precedence, and "" is returned when neither occurs.
                b1 = 0 < (InStr(対象_サービスコード名称, "指導Ⅰ")) + (InStr(対象_サービスコード名称, "療養Ⅰ"))
                s = "1.指導費(Ⅰ)"
                b2 = 0 < (InStr(対象_サービスコード名称, "指導Ⅱ")) + (InStr(対象_サービスコード名称, "療養Ⅱ"))
                s2 = ("2.指導費(Ⅱ)")

                Return (IIf(b1, s, IIf(b2, s2, "")))
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property 対象_3X_療養管理_薬学的管理指導() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                ' "2.あり" only when the name contains "・特薬" with its separator.
                Return (IIf(0 < InStr(対象_サービスコード名称, "・特薬"), "2.あり", "1.なし"))
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property 対象_3X_療養管理_准看護師() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                Return (IIf(0 < InStr(対象_サービスコード名称, "・准看"), "2.該当", "1.非該当"))
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property 対象_3X_療養管理_医療機関または薬局の薬剤師() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                ' For 31/34 names containing neither keyword, control falls through to the final
                ' "".
                If (0 < InStr(対象_サービスコード名称, "薬剤師居宅療養Ⅰ")) Then
                    Return (("1.医療機関"))
                End If
                If (0 < InStr(対象_サービスコード名称, "薬剤師居宅療養Ⅱ")) Then
                    Return (("2.薬局"))
                End If
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property 対象_3X_療養管理_がん患者() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                ' Requires "Ⅱ" together with at least one full-width ２, ４ or ６. A name with "Ⅱ"
                ' and "４" gives "2.該当"; "Ⅱ" alone, or "４" without "Ⅱ", gives "1.非該当".
                Return (IIf((0 < InStr(対象_サービスコード名称, "Ⅱ")) And ((0 < InStr(対象_サービスコード名称, "２")) Or (0 < (InStr(対象_サービスコード名称, "４"))) Or (0 < (InStr(対象_サービスコード名称, "６")))), "2.該当", "1.非該当"))
            End If
            Return ""
        End Get
    End Property


    Public Property 対象_3X_療養管理_サポート薬局() As String
        Get
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then

                ' Slot 02 is guarded on 31/34 in both directions; type 71 reuses slot 02 for
                ' "独自：".
                Return Replace(対象_個別項目02, "薬局：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (31 = Intサービス種類) Or (34 = Intサービス種類) Then
                対象_個別項目02 = "薬局：" & value
            End If
        End Set
    End Property

#End Region

#Region "7X 小規模多機能 "
    '71 夜間対応型訪問介護
    Public ReadOnly Property 対象_71_夜間訪問_介護費区分() As String
        Get
            ' "" is returned both for other types and for 71 names matching neither level.
            If 71 = Intサービス種類 Then
                If (0 < InStr(対象_サービスコード名称, "夜間訪問介護Ⅰ")) Then
                    Return ("1.（Ⅰ）")
                End If
                If (0 < InStr(対象_サービスコード名称, "夜間訪問介護Ⅱ")) Then
                    Return ("2.（Ⅱ）")
                End If
            End If
            Return ("")
        End Get

    End Property

    Public ReadOnly Property 対象_71_夜間訪問_サービス区分() As String
        Get
            If 71 = Intサービス種類 Then
                ' Precedence is 基本, then 定期, then 随時Ⅰ, then 随時Ⅱ. IIf evaluates every branch, which
                ' is harmless here because each is a constant string.
                Return (IIf(0 < InStr(対象_サービスコード名称, "基本"), "0.基本",
                       (IIf(0 < InStr(対象_サービスコード名称, "定期"), "3.定期巡回",
                         (IIf(0 < InStr(対象_サービスコード名称, "随時訪問Ⅰ"), "1.随時(Ⅰ)",
                           (IIf(0 < InStr(対象_サービスコード名称, "随時訪問Ⅱ"), "2.随時(Ⅱ)", ""))))))))
            End If
            Return ""
        End Get
    End Property

    Public Property 対象_71_夜間訪問_２４時間通報対応加算() As String
        Get
            If 71 = Intサービス種類 Then
                ' Label "２４：" uses full-width digits, so a half-width "24：" would not be stripped.
                Return Replace(対象_個別項目01, "２４：", "")
            End If
            Return ""
        End Get

        Set(ByVal value As String)
            If 71 = Intサービス種類 Then
                Me.対象_個別項目01 = "２４：" & value
            End If
        End Set
    End Property

    Public Property 対象_71_夜間訪問_市町村独自加算() As Integer
        Get
            If 71 = Intサービス種類 Then
                ' Stored as text ("独自：" followed by the number). The getter converts the remainder
                ' with fc.ToInt(…, False) and returns 0 for other types.
                Return (fc.ToInt(Replace(対象_個別項目02, "独自：", ""), False))
            End If
            Return (0)
        End Get

        Set(ByVal value As Integer)
            If 71 = Intサービス種類 Then
                Me.対象_個別項目02 = "独自：" & value
            End If
        End Set
    End Property

    '７Ｘ 小規模多機能型
    Public Property 対象_加減算M_73小規模_過少サービス減算() As String
        Get
            ' Reads back through the name-based check, not a slot, so the result reflects whatever
            ' the setter wrote into the service-code name.
            Return Me.対象_7X_小規模多機能_過少サービス減算あり
        End Get

        Set(ByVal value As String)
            Dim s分割() As String
            s分割 = Split(対象_サービスコード名称, "・")
            ' ReDim Preserve forces exactly eleven parts. It pads short names with Nothing
            ' elements and drops parts beyond the eleventh before the list is built.
            ReDim Preserve s分割(10)
            Dim s処理対象 As String
            Dim colList As New List(Of String)(s分割)
            s処理対象 = "過少"
            ' Daily-rate names (containing 日割) use the token "少" instead of "過少".
            If (0 < InStr(対象_サービスコード名称, "日割")) Then
                s処理対象 = "少"
            End If

            ' A value that fc.ToInt reads as 1 or less removes the first part equal to the token.
            ' Exit For is required because removing from a List while For Each is enumerating it
            ' throws on the next step.
            If (fc.ToInt(value, False) <= 1) Then
                For Each s As String In colList
                    If s = s処理対象 Then
                        colList.Remove(s)
                        Exit For
                    End If
                Next
            Else
                If (0 < InStr(対象_サービスコード名称, "日割")) Then
                    ' Example: for a name "X・日割" with a value above 1, the token is "少"; neither
                    ' "・過少" nor "・少" is present, so "少" is inserted at the index cF reports while
                    ' visiting "日割".
                    Dim cF = New cFor(Of String)(colList, cFor(Of String).en処理順.先頭から)
                    For Each s As String In cF
                        If s = "日割" Then
                            If (0 >= InStr(対象_サービスコード名称, "・過少")) And
                               (0 >= InStr(対象_サービスコード名称, "・少")) Then
                                colList.Insert(cF._pInt処理中Index, s処理対象)
                                ' Exit For follows the Insert so enumeration does not continue
                                ' over the modified list.
                                Exit For
                            End If
                        End If
                    Next
                Else
                    ' Without 日割 the token is appended at the end, again only if neither form is
                    ' already present, so repeated sets do not duplicate it.
                    If (0 >= InStr(対象_サービスコード名称, "・過少")) And
                       (0 >= InStr(対象_サービスコード名称, "・少")) Then
                        colList.Add(s処理対象)
                    End If
                End If
            End If
            ' The rebuilt part list and the original value go to s_setサービスコード名称_リストから, with "" as
            ' the second argument.
            Call s_setサービスコード名称_リストから(colList, "", value)
        End Set
    End Property

    Public ReadOnly Property 対象_7X_小規模多機能_過少サービス減算あり() As String
        Get
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (77 = Intサービス種類) Then
                ' Matching "・過少" or "・少" with the separator ties the result to the token added or
                ' removed by the setter above.
                Return (IIf((0 < InStr(対象_サービスコード名称, "・過少")) Or (0 < InStr(対象_サービスコード名称, "・少")), "2.あり", "1.なし"))
            End If
            Return ""
        End Get
    End Property

    Public Property 対象_7X_小規模多機能_サービス種別() As String
        Get
            ' Covers more types (76, 68, 69, 79) than the other 7X properties, all sharing slot 01
            ' under "種別：".
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (76 = Intサービス種類) Or (77 = Intサービス種類) _
            Or (68 = Intサービス種類) Or (69 = Intサービス種類) Or (79 = Intサービス種類) Then
                Return Replace(対象_個別項目01, "種別：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (76 = Intサービス種類) Or (77 = Intサービス種類) _
            Or (68 = Intサービス種類) Or (69 = Intサービス種類) Or (79 = Intサービス種類) Then
                対象_個別項目01 = "種別：" & value
            End If
        End Set
    End Property

#Region "短期利用居宅介護加算対応"
    Public Property 対象_7X_小規模多機能_事業開始時支援加算() As String
        Get
            ' Types 73, 75 and 77, slot 03.
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (77 = Intサービス種類) Then
                Return Replace(対象_個別項目03, "開始：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (77 = Intサービス種類) Then
                対象_個別項目03 = "開始：" & value
            End If
        End Set
    End Property

    Public Property 対象_7X_小規模多機能_初期加算() As String
        Get
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (77 = Intサービス種類) Then
                Return Replace(対象_個別項目02, "初期：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (73 = Intサービス種類) Or (75 = Intサービス種類) Or (77 = Intサービス種類) Then
                対象_個別項目02 = "初期：" & value
            End If
        End Set
    End Property

    Public Property 対象_7X_小規模多機能_認知症加算() As String
        Get
            ' Only 73 and 77; type 75 records read "".
            If (73 = Intサービス種類) Or (77 = Intサービス種類) Then
                Return Replace(対象_個別項目04, "認知：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (73 = Intサービス種類) Or (77 = Intサービス種類) Then
                対象_個別項目04 = "認知：" & value
            End If
        End Set
    End Property

    Public Property 対象_7X_小規模多機能_看護職員配置加算() As String
        Get
            ' Type 73 only, slot 05.
            If (73 = Intサービス種類) Then
                Return Replace(対象_個別項目05, "看護：", "")
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If (73 = Intサービス種類) Then
                対象_個別項目05 = "看護：" & value
            End If
        End Set
    End Property

#End Region

#Region "73 看取り連携体制"
    Public ReadOnly Property 対象_73_小規模多機能_看取り連携体制加算() As String
        Get
            If 73 = Intサービス種類 Then
                ' "あり" is decided solely by the stored 種別 value converting to 7 through fc.ToInt;
                ' there is no separate slot for this flag.
                Return cVal.To_1なし_or_2あり(FCLib.fc.ToInt(対象_7X_小規模多機能_サービス種別, False) = 7)
            End If
            Return ""
        End Get
    End Property

    Public Property 対象_73_小規模多機能_看取り連携体制加算_算定日数() As Integer
        Get
            If (73 = Intサービス種類) Then
                ' The day count is stored as "看日：" followed by the number in slot 17, and reads as
                ' 0 for other types or when the stored value converts to 0.
                Return fc.ToInt(Replace(対象_個別項目17, "看日：", ""), False)
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            If (73 = Intサービス種類) Then
                対象_個別項目17 = "看日：" & value
            End If
        End Set
    End Property

    Public Property 対象_73_小規模多機能_看取り連携体制加算_死亡日() As Date
        Get
            Dim s As String

            If 73 = Intサービス種類 Then
                s = Replace(対象_個別項目18, "死亡：", "")
                ' Date.MinValue is returned for other types and for any slot text that
                ' DateJpModule.IsDate rejects, so callers must treat MinValue as "no date". The
                ' setter stores the date in the 西暦YMD form.
                If DateJpModule.IsDate(s) Then
                    Return FCLib.DateJp.CDate(s)
                End If
            End If
            Return Date.MinValue
        End Get
        Set(ByVal value As Date)
            If (73 = Intサービス種類) Then
                対象_個別項目18 = "死亡：" & fc.d日付関係.西暦YMD(value)
            End If
        End Set
    End Property

#End Region

#End Region

#End Region

End Class
