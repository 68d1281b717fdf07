' Holds one weekly schedule row and turns its billing options into typed properties, either
' derived from the service-code name text or stored in the generic 対象_個別項目NN fields. Most
' read-only options search 対象_サービスコード名称 for a marker such as "・同" or "・複２２" and map it to a
' numbered label like "2.該当" or "1.非該当". Read-write options store the value behind a label prefix
' such as "初回：" and strip that prefix again on read. Which field or rule applies depends on
' Intサービス種類 or the first two characters of 対象_サービス種類, so the service type must be set before these
' properties are used. s_Set対象_13_一日での２回超 rewrites the code and name for visiting nursing, and
' Set中山間XX加算_月内統一 aligns the mountainous-area flags across a whole list.
Imports FCLib
Imports FirstCareV5.Ver4対応_サービスコード

Partial Public Class c週間DB_データ
    Implements I介護スケジュール_初回加算
    Public ログ更新情報 As String

    Public Property _医療_週間DB_データ As c医療_週間DB_データ

    Public ReadOnly Property Is医療訪問看護スケジュール As Boolean
        Get
            ' True exactly when a medical weekly record is attached to this row.
            Return (_医療_週間DB_データ Is Nothing) = False
        End Get
    End Property


    Public 更新キー As String
    Public PK_プラン_居宅週間 As String
    Public サービス開始日時 As DateTime
    Public サービス終了日時 As DateTime
    Public 対象_曜日 As String
    ''' <summary>
    ''' Year-month integer; 対象_11_サービス提供責任者減算 converts it to the first day of that month.
    ''' </summary>
    Public Property _対象年月 As Integer
    Public Overrides Function ToString() As String
        Return aDebugデータ内容 & " 更新キー:" & 更新キー
    End Function

    Public ReadOnly Property Intサービス種類 As Integer
        Get
            ' Alphanumeric service types such as "A5" cannot be matched through this integer, so
            ' the properties below test those types by their two-character string prefix instead.
            Return fc.ToInt(対象_サービス種類, False)
        End Get
    End Property
    Public FK_サービス事業所 As String

    Public 対象_XX_サービス提供体制強化加算 As String
    Public 対象_XX_中山間地域事業所加算 As String
    Public 対象_XX_中山間地域利用者加算 As String
    Public 対象_XX_介護職員処遇改善加算 As String
    Public 対象_XX_介護職員等特定処遇改善加算 As String
    Public 対象_XX_若年性認知症利用者受入加算 As String
    Public 対象_個別項目11 As String
    Public 対象_個別項目16 As String
    Public 対象_個別項目19 As String
    Public 対象_個別項目20 As String
    Public 対象_個別項目24 As String
    Public 対象_XX_同一建物減算_1or2 As String
    ''' <summary>
    ''' Alias with no storage of its own; reads and writes go to 対象_XX_同一建物減算_1or2.
    ''' </summary>
    Public Property 対象_XX_同一建物居住減算_20人以上or50人以上 As String
        Get
            Return 対象_XX_同一建物減算_1or2
        End Get
        Set(value As String)
            対象_XX_同一建物減算_1or2 = value
        End Set
    End Property

    Public 対象_総合事業_保険者番号 As String
    Public 対象_総合事業_オプションサービスコード As String
    Public 対象_総合事業_適用開始年月 As DateTime

    Public VISIT登録番号 As String

    Public 対象_XX_通所_送迎減算 As String


    Public ReadOnly Property 対象_XX_減算指定 As String
        Get
            ' A6 types delegate to the A6 helper using the start time and code. For all other
            ' types the name markers are tested, and staff shortage ("・人欠" or "・欠") is checked
            ' before over-capacity, so it wins when both appear.
            If Strings.Left(対象_サービス種類, 2) = "A6" Then
                Return c月間スケジュールA6_通所型サービス独自.get対象_XX_減算指定_A6(サービス開始日時, 対象_サービスコード)
            Else
                If Strings.InStr(対象_サービスコード名称, "・人欠") > 0 OrElse Strings.InStr(対象_サービスコード名称, "・欠") > 0 Then
                    Return "職員欠員"
                ElseIf Strings.InStr(対象_サービスコード名称, "・定超") > 0 OrElse Strings.InStr(対象_サービスコード名称, "・超") > 0 Then
                    Return "定員超過"
                Else
                    Return ""
                End If
            End If
        End Get
    End Property

    Public Property 対象_XX_同一建物居住減算 As String
        Get
            Select Case True
                ' For these numeric types and the A5 and A6 prefixes the value is stored
                ' explicitly in 対象_個別項目20 behind the "同一：" prefix, not derived from the name.
                Case 15 = Intサービス種類, 16 = Intサービス種類, 72 = Intサービス種類, 74 = Intサービス種類, 76 = Intサービス種類, 78 = Intサービス種類 _
                        , 65 = Intサービス種類, 66 = Intサービス種類, "A5" = Mid(対象_サービス種類, 1, 2), "A6" = Mid(対象_サービス種類, 1, 2)
                    Return Replace(対象_個別項目20, "同一：", "")

                Case 73 = Intサービス種類, 75 = Intサービス種類, 77 = Intサービス種類  '訪問看護(Ⅰ) 訪問看護(Ⅱ)
                    ' For types 73, 75 and 77 the answer comes from the second-to-last character
                    ' of the name part before the first "・". Example: for a name "ABC２D・E" the
                    ' prefix is "ABC２D" (5 characters), Mid at position 4 gives "２", so the result
                    ' is "2.該当". Without a "・", the whole name is used.
                    Dim ret As String = "1.非該当"
                    Dim 文字数 As Integer = Len(対象_サービスコード名称)
                    If 2 <= 文字数 Then
                        If InStr(対象_サービスコード名称, "・") > 0 Then 文字数 = (InStr(対象_サービスコード名称, "・") - 1)
                        If "２" = Mid(対象_サービスコード名称, 文字数 - 1, 1) Then
                            ret = "2.該当"
                        End If
                    End If
                    Return ret

                Case Else
                    ' All other types are derived only from the "・同" marker in the name.
                    Return IIf(Strings.InStr(対象_サービスコード名称, "・同") > 0, "2.該当", "1.非該当")
            End Select
        End Get
        Set(value As String)
            Select Case True
                ' The setter accepts the same set of types as the getter's stored branch. For any
                ' other type it asserts, naming the numbered service type in the message, and
                ' stores nothing.
                Case 15 = Intサービス種類, 16 = Intサービス種類, 72 = Intサービス種類, 74 = Intサービス種類, 76 = Intサービス種類, 78 = Intサービス種類 _
                        , 65 = Intサービス種類, "A5" = Mid(対象_サービス種類, 1, 2), "A6" = Mid(対象_サービス種類, 1, 2), 66 = Intサービス種類
                    対象_個別項目20 = "同一：" & value

                Case Else
                    fc._Assert(False, "「同一建物居住減算」は通所系サービス 以外セット不可 " & c請求_基本.Getサービス種類名称(Intサービス種類, en.Getサービス種類名称_オプション.番号つき, False))
            End Select
        End Set
    End Property

    Public ReadOnly Property Is同一建物居住減算 As Boolean
        Get
            ' True when the stored option converts to 2 or 3, so either non-first choice counts as
            ' applying the reduction.
            Return fc.ToInt(対象_XX_同一建物居住減算, False) = 2 OrElse fc.ToInt(対象_XX_同一建物居住減算, False) = 3
        End Get
    End Property
    Public ReadOnly Property val通所_送迎減算 As en.送迎減算
        Get
            ' The stored number is not in label order: 4 means both pick-up and drop-off, 2
            ' pick-up only, 3 drop-off only, and anything unrecognised maps to 不明.
            Select Case fc.ToInt(対象_XX_通所_送迎減算, False)
                Case 1
                    Return en.送迎減算.なし

                Case 4
                    Return en.送迎減算.送迎

                Case 2
                    Return en.送迎減算.迎えのみ

                Case 3
                    Return en.送迎減算.送りのみ

                Case Else
                    Return en.送迎減算.不明
            End Select
        End Get
    End Property

    Public ReadOnly Property 対象_11_二人訪問 As String
        Get
            Return IIf(Strings.InStr(対象_サービスコード名称, "・２人") > 0, "2.該当", "1.非該当")
        End Get
    End Property
    Public Property 対象_11_共生型 As String
        Get
            ' This shares 対象_個別項目07 with 対象_13_退院時共同指導加算; only the "共生：" prefix is stripped, so a
            ' value written by the other property is returned with its own prefix intact.
            Return Replace(対象_個別項目07, "共生：", "")
        End Get
        Set(value As String)
            対象_個別項目07 = "共生：" & value
        End Set
    End Property


    Public ReadOnly Property 対象_XX_夜朝_深夜加算 As String
        Get

            ' "夜" is tested first, so a name containing both characters reports 夜朝.
            If Strings.InStr(対象_サービスコード名称, "夜") > 0 Then
                Return "夜朝"
            ElseIf Strings.InStr(対象_サービスコード名称, "深") > 0 Then
                Return "深夜"
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>サービスコード取得方法がコード -> 名称なので 無いと逆引きできなかった汚い仕様</summary>
    ''' <remarks></remarks>
    Public ReadOnly Property 対象_11_サービス提供責任者減算 As String
        Get
            Select Case True
                ' Only for types 11, 61, A1 and A2 is a missing 対象年月 treated as an error. The
                ' marker text searched for below depends on the month, so it must be set before
                ' reading.
                Case 11 = Intサービス種類, 61 = Intサービス種類, "A1" = Mid(対象_サービス種類, 1, 2), "A2" = Mid(対象_サービス種類, 1, 2)
                    If _対象年月 = 0 Then
                        fc._Assert(False, "対象年月 プロパティが未設定")
                    End If
            End Select

            ' Example: with _対象年月 = 202404, the marker is computed for the first day of that month
            ' and searched for after "・" in the name.
            Return IIf(InStr(対象_サービスコード名称, "・" & Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(fc.d日付関係.西暦YM_Int2Date月初(_対象年月))) > 0, "2.該当", "1.非該当")
        End Get

    End Property
    Public ReadOnly Property 対象_11_事業所加算 As String
        Get
            ' Markers are tried from Ⅰ to Ⅳ, and the first one found decides the label.
            If InStr(対象_サービスコード名称, "・Ⅰ") > 0 Then
                Return "2.加算Ⅰ"
            ElseIf InStr(対象_サービスコード名称, "・Ⅱ") > 0 Then
                Return "3.加算Ⅱ"
            ElseIf InStr(対象_サービスコード名称, "・Ⅲ") > 0 Then
                Return "4.加算Ⅲ"
            ElseIf InStr(対象_サービスコード名称, "・Ⅳ") > 0 Then
                Return "5.加算Ⅳ"
            Else
                Return "1.なし"
            End If
        End Get

    End Property
    Public Property 対象_11_介護内容区分 As String
        Get
            ' Only type 11 keeps this value in 対象_個別項目01. Other types read "" and ignore writes,
            ' because type 13 uses the same field for 資格者区分.
            Select Case Intサービス種類
                Case 11
                    Return 対象_個別項目01
            End Select
            Return ""
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 11
                    対象_個別項目01 = value
            End Select
        End Set
    End Property
    Public Property 対象_11_初回加算 As String
        Get
            ' Applies to the prefixes 11, 61, A1 and A2. 対象_個別項目03 also holds the "緊急：" value of
            ' 対象_13_月１回_緊急時訪問 for other types.
            Select Case Strings.Mid(対象_サービス種類, 1, 2)
                Case "11" _
                    , "61" _
                    , "A1" _
                    , "A2"
                    Return Replace(対象_個別項目03, "初回：", "")
            End Select
            Return ""
        End Get
        Set(value As String)
            Select Case Strings.Mid(対象_サービス種類, 1, 2)
                Case "11" _
                    , "61" _
                    , "A1" _
                    , "A2"
                    対象_個別項目03 = "初回：" & value
            End Select

        End Set
    End Property
    Public Property 対象_11_実サービス時間数 As Integer
        Get
            Select Case Intサービス種類
                Case 11
                    ' Stored as "分数：" followed by the minutes. Example: setting 45 stores "分数：45",
                    ' and reading it back gives 45. Types other than 11 read 0 and ignore writes.
                    Return fc.ToInt(Replace(対象_個別項目04, "分数：", ""), False)
            End Select
            Return 0
        End Get
        Set(value As Integer)
            Select Case Intサービス種類
                Case 11
                    対象_個別項目04 = "分数：" & value
            End Select
        End Set
    End Property
    Public Property 対象_11_生活機能向上連携加算 As String
        Get
            Select Case Strings.Mid(対象_サービス種類, 1, 2)
                Case "11" _
                    , "61" _
                    , "A1" _
                    , "A2"
                    ' Shares 対象_個別項目06 with 対象_13_強制でリハビリ2超, told apart only by the "提供：" and
                    ' "２超：" prefixes.
                    Return Replace(対象_個別項目06, "提供：", "")
            End Select
            Return ""
        End Get
        Set(value As String)
            Select Case Strings.Mid(対象_サービス種類, 1, 2)
                Case "11" _
                    , "61" _
                    , "A1" _
                    , "A2"
                    対象_個別項目06 = "提供：" & value
            End Select
        End Set
    End Property

    Public ReadOnly Property 対象_12_介護職員3人 As String
        Get
            Return IIf(InStr(対象_サービスコード名称, "・職員のみ") > 0, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 対象_12_清拭又は部分浴 As String
        Get
            Return IIf(InStr(対象_サービスコード名称, "・部分浴") > 0, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 対象_13_時間延長 As String
        Get
            Return IIf(InStr(対象_サービスコード名称, "・長") > 0, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 対象_13_二人訪問 As String
        Get
            Return IIf(InStr(対象_サービスコード名称, "・複") > 0, "2.該当", "1.非該当")
        End Get
    End Property

    Public ReadOnly Property 対象_13_二人訪問_複１ As String
        Get
            ' Matches type Ⅰ or Ⅱ with a second digit of １, which 対象_13_複数訪問 maps to under 30
            ' minutes.
            Return IIf(InStr(対象_サービスコード名称, "・複１１") > 0 OrElse InStr(対象_サービスコード名称, "・複２１") > 0, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 対象_13_二人訪問_複２ As String
        Get
            ' A second digit of ２ marks 30 minutes or more, so this matches 複１２ and 複２２, type
            ' Ⅰ or Ⅱ.
            Return IIf(InStr(対象_サービスコード名称, "・複１２") > 0 OrElse InStr(対象_サービスコード名称, "・複２２") > 0, "2.該当", "1.非該当")
        End Get
    End Property


    Public ReadOnly Property 対象_13_複数訪問 As String
        Get
            ' Markers are checked from 複２２ down to 複１１, and the full numbered label is passed
            ' as-is into the code lookup in s_Set対象_13_一日での２回超.
            If InStr(対象_サービスコード名称, "・複２２") > 0 Then
                Return "5.（Ⅱ）30分以上"

            ElseIf InStr(対象_サービスコード名称, "・複２１") > 0 Then
                Return "4.（Ⅱ）30分未満"

            ElseIf InStr(対象_サービスコード名称, "・複１２") > 0 Then
                Return "3.（Ⅰ）30分以上"

            ElseIf InStr(対象_サービスコード名称, "・複１１") > 0 Then
                Return "2.（Ⅰ）30分未満"
            Else
                Return "1.なし"
            End If
        End Get
    End Property
    Public ReadOnly Property 対象_13_一日での２回超 As String
        Get
            Return IIf(InStr(対象_サービスコード名称, "・２超") > 0, "2.該当", "1.非該当")
        End Get
    End Property
    Public Property 対象_13_強制でリハビリ2超 As String
        Get
            Return Replace(対象_個別項目06, "２超：", "")
        End Get
        Set(value As String)
            対象_個別項目06 = "２超：" & value
        End Set
    End Property


    ''' <remarks>サービス名称が取得できるのは 訪問看護のみ</remarks>
    Public Sub s_Set対象_13_一日での２回超(ByVal is２回超をセット As Boolean)
        ' The derived 対象_13_ properties read 対象_サービスコード名称, so it is filled from サービスコード名称 first
        ' when it is empty.
        If 対象_サービスコード名称 = "" Then
            対象_サービスコード名称 = サービスコード名称
        End If
        Dim is夜朝深夜 As Boolean

        ' Night, early-morning and late-night detection uses the plain name, and the lookups below
        ' receive its negation.
        If InStr(サービスコード名称, "夜") > 0 OrElse InStr(サービスコード名称, "深") > 0 Then
            is夜朝深夜 = True
        End If

        Dim 訪問看護時間帯切り分け As en.訪問看護_時間帯区分 =
                Ver4対応_サービスコード.get訪問看護時間帯区分(サービスコード名称, サービス開始日時)
        Dim ret_サービス名称 As String = ""
        Dim ret_SCode As String = ""
        Dim ret_定期巡回用サービス種別 As String = ""


        ' Types 13 and 63 pass identical arguments to their own lookups, including the facility
        ' class taken from the office record found by FK_サービス事業所.
        If Intサービス種類 = 13 Then           '訪問看護

            Ver4対応_サービスコード.Get_13_ServiceCode(
                対象_13_資格者区分, サービス開始日時, サービス終了日時, Not is夜朝深夜, 訪問看護時間帯切り分け,
                2 = fc.ToInt(対象_13_二人訪問, False), 2 = fc.ToInt(対象_13_二人訪問_複１, False), 対象_13_複数訪問,
                2 = fc.ToInt(対象_13_時間延長, False), is２回超をセット, ret_サービス名称, ret_SCode,
                ret_定期巡回用サービス種別,
                mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所).f_Get事象優先_事業所体制_施設区分(Me.Intサービス種類, 0, DateTime.MinValue))

        ElseIf Intサービス種類 = 63 Then       '第８表　訪問看護（Ⅰ）定期巡回

            Ver4対応_サービスコード.Get_63_ServiceCode(
                    対象_13_資格者区分, サービス開始日時, サービス終了日時, Not is夜朝深夜, 訪問看護時間帯切り分け,
                    2 = fc.ToInt(対象_13_二人訪問, False), 2 = fc.ToInt(対象_13_二人訪問_複１, False), 対象_13_複数訪問,
                    2 = fc.ToInt(対象_13_時間延長, False), is２回超をセット, ret_サービス名称, ret_SCode,
                                            ret_定期巡回用サービス種別,
                    mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所).f_Get事象優先_事業所体制_施設区分(Me.Intサービス種類, 0, DateTime.MinValue))
        Else
            ' Any other service type leaves the code and name unchanged.
            Return
        End If
        fc._Assert(ret_サービス名称 <> "", "訪問看護 サービス名称取得不可(一日で２回超)")
        ' The code and name are overwritten only when the lookup returned a code, so an empty
        ' result keeps the previous values.
        If ret_SCode <> "" Then
            対象_サービスコード = ret_SCode
            対象_サービスコード名称 = ret_サービス名称
        End If
    End Sub

    Public ReadOnly Property 対象_13_准看護士 As String
        Get
            Return IIf(0 < InStr(対象_サービスコード名称, "・准"), "2.該当", "1.非該当")
        End Get
    End Property

    Public Property 対象_13_資格者区分 As String
        Get
            Return Replace(対象_個別項目01, "資格：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "資格：" & value
        End Set
    End Property
    Public Property 対象_13_夜朝_深夜加算 As String
        Get
            Return Replace(対象_個別項目02, "夜朝：", "")
        End Get

        Set(value As String)
            対象_個別項目02 = "夜朝：" & value
        End Set
    End Property
    Public Property 対象_13_サービス種別 As String
        Get
            ' Only type 13 stores a 種別 value; every other type always reads the normal
            ' visiting-nursing kind and ignores writes.
            If Intサービス種類 = 13 Then
                Return Replace(対象_個別項目13, "種別：", "")
            Else
                Return en.enumToString(en.訪問看護_定期巡回用サービス種別.通常の訪問看護, True)
            End If
        End Get
        Set(value As String)
            If Intサービス種類 = 13 Then
                対象_個別項目13 = "種別：" & value
            End If
        End Set
    End Property

    Private m対象_7X_月１回_緊急時訪問 As String
    Private m対象_7X_月１回_特別管理 As String
    Private m対象_13_区分_特別管理 As String
    Public 対象_7X_月１回_減算指定 As String
    Public HA_ヘルパー１ｉｄ As String
    Public HA_ヘルパー１氏名 As String
    Public HA_ヘルパー２ｉｄ As String
    Public HA_ヘルパー２氏名 As String
    Public HA_割当メッセージ As String
    Public HA_割当済みフラグ As String
    Private Shared mPublicFieldList As System.Reflection.FieldInfo() = New System.Reflection.FieldInfo() {}
    Public Property 対象_7X_月１回_緊急時訪問 As String
        Get
            Return m対象_7X_月１回_緊急時訪問
        End Get
        Set(value As String)
            m対象_7X_月１回_緊急時訪問 = value
        End Set
    End Property
    Public Property 対象_7X_月１回_特別管理 As String
        Get
            Return m対象_7X_月１回_特別管理
        End Get
        Set(value As String)
            m対象_7X_月１回_特別管理 = value
        End Set
    End Property


    Public Property 対象_13_月１回_緊急時訪問 As String
        Get
            Return Replace(対象_個別項目03, "緊急：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "緊急：" & value
        End Set
    End Property
    Public Property 対象_13_月１回_特別管理 As String
        Get
            Return Replace(対象_個別項目04, "特別：", "")

        End Get
        Set(value As String)
            対象_個別項目04 = "特別：" & value
        End Set
    End Property

    Public Property 対象_13_退院時共同指導加算 As String
        Get
            Select Case Intサービス種類
                ' Stored only for service types 13, 63, 76 and 77; other types read "" and ignore
                ' writes.
                Case 13, 63, 76, 77
                    Return Replace(対象_個別項目07, "退院：", "")
            End Select
            Return ""
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 13, 63, 76, 77
                    対象_個別項目07 = "退院：" & value
            End Select
        End Set
    End Property




#Region "中山間加算"
    Public ReadOnly Property Is中山間地域事業所 As Boolean
        Get
            ' True only when the stored option converts to 2, which is the "2.該当" choice written
            ' by Set中山間XX加算_月内統一.
            Return 2 = fc.ToInt(対象_XX_中山間地域事業所加算, False)
        End Get
    End Property

    Public ReadOnly Property Is中山間地域利用者 As Boolean
        Get
            Return 2 = fc.ToInt(対象_XX_中山間地域利用者加算, False)
        End Get
    End Property
#End Region
    '月内統一とか月内で条件はまっているかで加算の可否を設定する項目は集約したかった
    '週間用は１週間の期間にわたるデータがくるので 事業所ごとツールーツ整合にするならその単位で検索
    Public Shared Sub Set中山間XX加算_月内統一(ByVal ioリスト As List(Of c週間DB_データ))

        ' Two passes are needed. The first registers every row's flags under its office and
        ' service type, and the second writes back what Find returns for each key, so rows sharing
        ' office and type end up with the same labels. A row with no entry found keeps its flags.
        Dim list中山間 As List(Of 中山間XX加算_データ) = New List(Of 中山間XX加算_データ)
        For Each wkdata As c週間DB_データ In ioリスト
            中山間XX加算_データ.Add(list中山間, wkdata.FK_サービス事業所, wkdata.対象_サービス種類,
                                wkdata.Is中山間地域事業所, wkdata.Is中山間地域利用者)
        Next
        For Each wkdata As c週間DB_データ In ioリスト
            Dim wk中山間データ As 中山間XX加算_データ = 中山間XX加算_データ.Find(list中山間, wkdata.FK_サービス事業所, wkdata.対象_サービス種類)

            If wk中山間データ IsNot Nothing Then
                wkdata.対象_XX_中山間地域事業所加算 = IIf(wk中山間データ.Is事業所加算あり, "2.該当", "1.非該当")
                wkdata.対象_XX_中山間地域利用者加算 = IIf(wk中山間データ.Is利用者加算あり, "2.該当", "1.非該当")
            End If
        Next
    End Sub

#Region "若年性認知症加算"
    Public ReadOnly Property Is若年性認知症受入加算 As Boolean
        Get
            Return 2 = fc.ToInt(対象_XX_若年性認知症利用者受入加算, False)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' 新規に作る場合の仮キー（複写・月展開で新しい週間行に付ける）。居宅月間の New_PK_XX居宅月間 と同じ形：
    ''' FK_プラン_メイン＿氏名（半角20文字まで）＿GUIDの先頭6文字。
    ''' </summary>
    Default Public ReadOnly Property New_PK_プラン_居宅週間(ByVal i氏名 As String) As String
        Get
            ' This default indexed property gives a fresh key on every call, because each call
            ' draws a new GUID.
            Call fc._Assert(("" <> Me.FK_プラン_メイン), "(居宅週間) FK_プラン_メイン が、未設定")
            Dim iguid As String = Mid(Guid.NewGuid.ToString(), 1, 6)
            ' The name is encoded and then cut to at most 20 half-width characters. Example: plan
            ' "P001" and a short name "ABC" give something like "P001_ABC_1a2b3c", with the last
            ' six characters being GUID hex digits.
            Dim iName = fc.s文字関係.EncodeChar(i氏名, True)
            Dim iKey = fc.s文字関係.Mid_半角文字数指定(iName, 20, False)
            Return "" & Me.FK_プラン_メイン & "_" & iKey & "_" & iguid
        End Get
    End Property
End Class
