' Weekly schedule record that puts typed, service-specific settings on top of a set of plain
' string slots (対象_個別項目NN) and derives flags and category labels from the service kind and the
' service-code name. Each typed setter stores its value as a fixed label plus the value, such as
' "初期：" & value, in one slot, and each getter removes that label with Replace. The same slot
' carries different settings for different kinds: 個別項目02 holds 初期, 独自, 薬局 or 単位 depending on the
' kind. Most accessors check Me.Intサービス種類 first, so the kind must be final before those setters
' run, because a setter for a non-matching kind silently drops the value. New_PK_居宅週間 builds a
' fresh record key from FK_プラン_メイン, FK_利用者 and a person's name.
Option Strict Off
Option Explicit On

Partial Public Class c週間DB_データ
    Implements I介護スケジュール_初回加算

    '#####################################################################################
    '汎用コード(Design)
    '名称 --------------------------------------------------------
    Public FK_プラン_メイン As String
    ''' <summary>
    ''' New_PK_居宅週間 asserts that this value is non-empty and matches the first Len(FK_利用者)
    ''' characters of FK_プラン_メイン.
    ''' </summary>
    Public FK_利用者 As String

    '項目 --------------------------------------------------------
    Public 対象_サービス種類 As String
    Public 対象_サービスコード As String
    Public 対象_サービスコード名称 As String

    Public Property IsLoad() As Boolean
        Get
            Return mIsLoad_Ado
        End Get
        Set(ByVal value As Boolean)
            mIsLoad_Ado = value
        End Set
    End Property

    ''' <summary>
    ''' Every read builds a new key, because the suffix comes from a new GUID, so two reads with the
    ''' same name give different results. Preconditions checked by assertion: FK_プラン_メイン is
    ''' non-empty and contains "_", and FK_利用者 is non-empty and is a prefix of it. Result is main
    ''' key &amp; "_" &amp; processed name &amp; "_" &amp; six GUID characters. Example: main
    ''' "U01_P3" with user "U01" gives "U01_P3_&lt;name&gt;_" followed by six characters.
    ''' </summary>
    Public ReadOnly Property New_PK_居宅週間(ByVal i氏名 As String) As String
        Get
            FCLib.fc._Assert(Not (FK_プラン_メイン = ""), "(居宅週間) メインキー が、未設定")
            Dim sRand As String
            ' iPos is used only by the assertion that the main key contains an underscore.
            Dim iPos As Integer = InStr(FK_プラン_メイン, "_")
            FCLib.fc._Assert(Not (iPos = 0), "(居宅週間) メインキーが不正 - " & FK_プラン_メイン)
            If "" = FK_利用者 Then
                FCLib.fc._Assert(False, "(居宅週間) 利用者キーが空　")
            Else
                ' Example: FK_利用者 "U01" passes against main key "U01_P3" but fails against
                ' "U02_P3".
                FCLib.fc._Assert(FK_利用者 = Mid(FK_プラン_メイン, 1, Len(FK_利用者)), "(居宅週間) メインキー内の利用者キー不一致　" & FK_プラン_メイン & ":" & FK_利用者)
            End If
            ' The default GUID text starts with hex digits, so these six characters are hex
            ' digits.
            sRand = Mid(System.Guid.NewGuid().ToString(), 1, 6)
            ' The name goes through FCLib's EncodeChar and then Mid_半角文字数指定 with a limit of 20
            ' before it joins the key.
            Dim s氏名 As String = FCLib.fc.s文字関係.Mid_半角文字数指定(FCLib.fc.s文字関係.EncodeChar(i氏名, True), 20, False)
            Return FK_プラン_メイン & "_" & s氏名 & "_" & sRand
        End Get
    End Property

    Public Property Is新規スケジュール() As Boolean
        Get
            Return mIs新規スケジュール
        End Get
        Set(ByVal Value As Boolean)
            mIs新規スケジュール = Value
        End Set
    End Property
    Private mIs新規スケジュール As Boolean

    Public Property Is選択中() As Boolean
        Get
            Return mIsSelected
        End Get
        Set(ByVal value As Boolean)
            mIsSelected = value
        End Set
    End Property

    '個別項目,汎用項目 -------------------------------------------
    Public 対象_個別項目01 As String
    ''' <summary>
    ''' Raw slots, including 01 above: the typed properties below write "label：value" into them, and
    ''' reads strip the label, so an out-of-band edit that drops the label shows up unchanged in the
    ''' typed getter.
    ''' </summary>
    Public 対象_個別項目02 As String
    Public 対象_個別項目03 As String
    Public 対象_個別項目04 As String
    Public 対象_個別項目05 As String
    Public 対象_個別項目06 As String
    Public 対象_個別項目07 As String
    Public 対象_個別項目08 As String
    Public 対象_個別項目09 As String
    Public 対象_個別項目10 As String
    Public 対象_個別項目12 As String
    Public 対象_個別項目13 As String
    Public 対象_個別項目14 As String
    Public 対象_個別項目15 As String
    Public 対象_個別項目17 As String
    Public 対象_個別項目18 As String
    Public 対象_個別項目21 As String
    Public 対象_個別項目22 As String
    Public 対象_個別項目23 As String

    Public ReadOnly Property Is通院乗降() As Boolean
        Get
            Dim b通院乗降 As Boolean = False
            ' True only for kind 11 when the first character of 対象_11_介護内容区分 is "2". And is not
            ' short-circuit, so both sides are always evaluated.
            If FCLib.fc.ToInt(対象_サービス種類) = 11 And Mid(対象_11_介護内容区分, 1, 1) = "2" Then
                b通院乗降 = True
            End If
            Return b通院乗降
        End Get
    End Property

    Public ReadOnly Property Is小規模多機能_期間あり_スケジュール() As Boolean
        Get
            Dim b As Boolean = False
            ' Kinds 73 and 75 are tested through ToInt(対象_サービス種類), while 77 is tested through
            ' Intサービス種類. The 種別 text must start with "3"; for example, 73 with 種別 "3.xxx" gives
            ' True.
            If (FCLib.fc.ToInt(対象_サービス種類) = 73 OrElse
                FCLib.fc.ToInt(対象_サービス種類) = 75 OrElse
                77 = Me.Intサービス種類) And
               Mid(対象_7X_小規模多機能_サービス種別, 1, 1) = "3" Then
                b = True
            End If
            Return b
        End Get
    End Property

    Public ReadOnly Property Is夜間訪問_期間あり_スケジュール() As Boolean
        Get
            Dim b As Boolean = False
            ' Matches kind 71 only for the two exact codes 1111 and 1112; any other code,
            ' including one with spaces, gives False.
            If FCLib.fc.ToInt(対象_サービス種類) = 71 And
               (対象_サービスコード = "1111" OrElse 対象_サービスコード = "1112") Then
                b = True
            End If
            Return b
        End Get
    End Property

    ''' <summary>
    ''' Kind 76: True when the name contains 利用減算, contains both 同一建物減算 and 日割, or the 種別 number is
    ''' 5, 6 or 7. Kind 77: goes to False only when the name lacks 指示減算 and also lacks either
    ''' 医療訪問看護減算 or 日割. Otherwise control falls through into the return_true label. Every other kind
    ''' gives False.
    ''' </summary>
    Public ReadOnly Property Is地域密着型_7X_減算独立行() As Boolean
        Get

            If 76 = Me.Intサービス種類 Then
                If (InStr(対象_サービスコード名称, "利用減算") > 0) OrElse (FCLib.fc.ToInt(対象_7X_小規模多機能_サービス種別) = 5) Then
                    GoTo return_true
                ElseIf (InStr(対象_サービスコード名称, "同一建物減算") > 0) AndAlso (InStr(対象_サービスコード名称, "日割") > 0) Then
                    GoTo return_true
                ElseIf FCLib.fc.ToInt(対象_7X_小規模多機能_サービス種別) = 6 Then
                    GoTo return_true
                ElseIf FCLib.fc.ToInt(対象_7X_小規模多機能_サービス種別) = 7 Then
                    GoTo return_true
                Else
                    GoTo return_false
                End If

            ElseIf 77 = Me.Intサービス種類 Then
                ' Example for 77: a name containing 指示減算 gives True; one containing 医療訪問看護減算 and
                ' 日割 gives True; one containing 医療訪問看護減算 without 日割 gives False.
                If (InStr(対象_サービスコード名称, "指示減算") <= 0) AndAlso (InStr(対象_サービスコード名称, "医療訪問看護減算") <= 0 OrElse
                                                InStr(対象_サービスコード名称, "日割") <= 0) Then

                    GoTo return_false
                End If
            Else
                GoTo return_false
            End If

return_true:
            Return True

return_false:
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Computed from the code name, not stored: "・過少" or "・少" gives "2.あり", otherwise "1.なし", and
    ''' kinds other than 73, 75 or 77 give "".
    ''' </summary>
    Public ReadOnly Property 対象_7X_小規模多機能_過少サービス減算あり() As String
        Get
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return IIf((0 < InStr(対象_サービスコード名称, "・過少") OrElse 0 < InStr(対象_サービスコード名称, "・少")), "2.あり", "1.なし")
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Stored in slot 01, which the 99 group also uses with "Code：". Replace strips every "種別：" in
    ''' the text, not only the leading one.
    ''' </summary>
    Public Property 対象_7X_小規模多機能_サービス種別() As String
        Get
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目01, "種別：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                対象_個別項目01 = "種別：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 02 is shared by this kind group with 独自 (71), 薬局 (31/34) and 単位 (99). Only the kind
    ''' gate keeps one from reading another's label.
    ''' </summary>
    Public Property 対象_7X_小規模多機能_初期加算() As String
        Get
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目02, "初期：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                対象_個別項目02 = "初期：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gated to 73, 75 and 77; kind 76 reads "" and its writes are dropped.
    ''' </summary>
    Public Property 対象_7X_小規模多機能_事業開始時支援加算() As String
        Get
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目03, "開始：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                対象_個別項目03 = "開始：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 04 for 73 and 77 only; the 99 group writes 重複 into the same slot.
    ''' </summary>
    Public Property 対象_7X_小規模多機能_認知症加算() As String
        Get
            If (73 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目04, "認知：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (73 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                対象_個別項目04 = "認知：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not gated by kind. The value goes through ToInt after removing "独自：", and the setter joins
    ''' the integer as text, so 300 is stored as "独自：300".
    ''' </summary>
    Public Property 対象_71_夜間訪問_市町村独自加算() As Integer
        Get
            Return FCLib.fc.ToInt(Replace(対象_個別項目02, "独自：", ""))
        End Get
        Set(value As Integer)
            対象_個別項目02 = "独自：" & value
        End Set
    End Property

    ''' <summary>
    ''' Slot 06 for 73, 76 and 77; the ungated 対象_99_情報2 setter also writes slot 06 with "他２：".
    ''' </summary>
    Public Property 対象_7X_小規模多機能_市町村独自加算() As Integer
        Get
            If (73 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return FCLib.fc.ToInt(Replace(対象_個別項目06, "独自：", ""))
            End If
            Return 0
        End Get
        Set(value As Integer)
            If (73 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                対象_個別項目06 = "独自：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 05 for kind 73 only; the 99 group uses it for 情報1.
    ''' </summary>
    Public Property 対象_7X_小規模多機能_看護職員配置加算() As String
        Get
            If (73 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目05, "看護：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (73 = Me.Intサービス種類) Then
                対象_個別項目05 = "看護：" & value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Slot 12, kind 73 only.
    ''' </summary>
    Public Property 対象_73_小規模多機能_訪問体制強化加算() As String
        Get
            If (73 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目12, "訪問：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (73 = Me.Intサービス種類) Then
                対象_個別項目12 = "訪問：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns "" outside 73, 75, 76 and 77, but the setter writes slot 15 for any kind.
    ''' </summary>
    Public Property 対象_7X_総合マネジメント体制強化加算() As String
        Get
            If (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目15, "総合：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            対象_個別項目15 = "総合：" & value
        End Set
    End Property
    ''' <summary>
    ''' Both names read and write the same storage, because this property passes straight through to
    ''' 対象_13_退院時共同指導加算.
    ''' </summary>
    Public Property 対象_7X_退院時共同指導加算() As String
        Get
            Return 対象_13_退院時共同指導加算
        End Get
        Set(value As String)
            対象_13_退院時共同指導加算 = value
        End Set
    End Property

    ''' <summary>
    ''' Passes straight through to the 13 date member, so both names share one value.
    ''' </summary>
    Public Property 対象_7X_退院時共同指導加算_指導日() As Date
        Get
            Return 対象_13_退院時共同指導加算_指導日
        End Get
        Set(value As Date)
            対象_13_退院時共同指導加算_指導日 = value
        End Set
    End Property

    ''' <summary>
    ''' Passes straight through to 対象_13_区分_特別管理.
    ''' </summary>
    Public Property 対象_7X_区分_特別管理() As String
        Get
            Return 対象_13_区分_特別管理
        End Get
        Set(value As String)
            対象_13_区分_特別管理 = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 08 is 医減 for 77, 区分 for 76 and 単価 for 99, each behind its own kind check.
    ''' </summary>
    Public Property 対象_7X_複合型サービス_医療訪問看護減算() As String
        Get
            If (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目08, "医減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (77 = Me.Intサービス種類) Then
                対象_個別項目08 = "医減：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 09 is 指減 for 77 and 通減 for 76; the 99 事業所名 setter writes it without a kind check.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問看護特別指示減算() As String
        Get
            If (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目09, "指減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (77 = Me.Intサービス種類) Then
                対象_個別項目09 = "指減：" & value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Slot 17, kind 77 only.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問看護体制強化加算() As String
        Get
            If (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目17, "強化：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (77 = Me.Intサービス種類) Then
                対象_個別項目17 = "強化：" & value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Slot 18, kind 77 only.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問看護体制減算() As String
        Get
            If (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目18, "看減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (77 = Me.Intサービス種類) Then
                対象_個別項目18 = "看減：" & value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Kind 76 stores 通減 in slot 09 with a different label from 77's 指減.
    ''' </summary>
    Public Property 対象_76_訪問介護看護_通所利用減算() As String
        Get
            If (76 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目09, "通減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (76 = Me.Intサービス種類) Then
                対象_個別項目09 = "通減：" & value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Kind 76 stores 区分 in slot 08 under "区分：".
    ''' </summary>
    Public Property 対象_76_訪問介護看護_訪問介護看護費区分() As String
        Get
            If (76 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目08, "区分：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (76 = Me.Intサービス種類) Then
                対象_個別項目08 = "区分：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 13, kind 76 only.
    ''' </summary>
    Public Property 対象_76_訪問介護看護_資格者区分() As String
        Get
            If (76 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目13, "資格：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (76 = Me.Intサービス種類) Then
                対象_個別項目13 = "資格：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter stores "2.あり" or "1.なし". The getter passes the stripped text to FCLib.fc.ToInt
    ''' and returns True only on 2, and returns False for any other kind.
    ''' </summary>
    Public Property 対象_76_訪問介護看護_看護サービス() As Boolean
        Get
            If (76 = Me.Intサービス種類) Then
                Return (2 = FCLib.fc.ToInt(Replace(対象_個別項目14, "看サ：", "")))
            End If
            Return False
        End Get
        Set(value As Boolean)
            If (76 = Me.Intサービス種類) Then
                対象_個別項目14 = "看サ：" & IIf(value, "2.あり", "1.なし")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Delegates to the shared c月間DB_データ function, passing サービスコード名称 rather than 対象_サービスコード名称.
    ''' </summary>
    Public ReadOnly Property 対象_76_施設区分() As String
        Get
            Return c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(サービスコード名称)
        End Get
    End Property

    ''' <summary>
    ''' Delegates to the shared c月間DB_データ check, passing 対象_サービスコード名称.
    ''' </summary>
    Public ReadOnly Property 対象_76_Is訪問看護サービスを行う() As Boolean
        Get
            Return c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(対象_サービスコード名称)
        End Get
    End Property

    Public ReadOnly Property 対象_76_准看護師() As Boolean
        Get
            Return (0 < InStr(対象_サービスコード名称, "・准看")) '2022法改正
        End Get
    End Property

    ''' <summary>
    ''' Slot 21 is also used by 生活機能向上連携加算, whose kind list does not include 77, so for 77 the slot
    ''' holds only this value.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問体制強化加算() As String
        Get
            If (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目21, "訪体：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (77 = Me.Intサービス種類) Then
                対象_個別項目21 = "訪体：" & value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Slot 23, kind 77 only.
    ''' </summary>
    Public Property 対象_77_複合型サービス_サテライト体制未整備減算() As String
        Get
            If (77 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目23, "サテ：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (77 = Me.Intサービス種類) Then
                対象_個別項目23 = "サテ：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Checks run in order and the first match wins. For example, a name containing both 薬剤師 and 看護
    ''' gives "3.薬剤師". For 31 or 34 with no match the result is "1.医師"; other kinds give "".
    ''' </summary>
    Public ReadOnly Property 対象_3X_療養管理_資格者区分() As String
        Get
            If (31 = Me.Intサービス種類) OrElse
               (34 = Me.Intサービス種類) Then
                If (0 < InStr(対象_サービスコード名称, "歯科医師")) Then
                    Return "2.歯科医師"
                ElseIf (0 < InStr(対象_サービスコード名称, "薬剤師")) Then
                    Return "3.薬剤師"
                ElseIf (0 < InStr(対象_サービスコード名称, "管理栄養士")) Then
                    Return "4.管理栄養士"
                ElseIf (0 < InStr(対象_サービスコード名称, "歯科衛生士")) Then
                    Return "5.歯科衛生士等"
                ElseIf (0 < InStr(対象_サービスコード名称, "看護")) Then
                    Return "6.看護職員"
                Else
                    Return "1.医師"
                End If
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Not gated by kind. "指導Ⅰ" or "療養Ⅰ" gives (Ⅰ), "指導Ⅱ" or "療養Ⅱ" gives (Ⅱ), and a name with
    ''' neither gives "".
    ''' </summary>
    Public ReadOnly Property 対象_3X_療養管理_指導費区分() As String
        Get
            Return IIf((0 < InStr(対象_サービスコード名称, "指導Ⅰ") OrElse 0 < InStr(対象_サービスコード名称, "療養Ⅰ")), "1.指導費(Ⅰ)",
                       IIf((0 < InStr(対象_サービスコード名称, "指導Ⅱ") OrElse 0 < InStr(対象_サービスコード名称, "療養Ⅱ")), "2.指導費(Ⅱ)", ""))
        End Get
    End Property

    ''' <summary>
    ''' Not gated by kind; only "・特薬" in the code name turns it to "2.あり".
    ''' </summary>
    Public ReadOnly Property 対象_3X_療養管理_薬学的管理指導() As String
        Get
            Return IIf(0 < InStr(対象_サービスコード名称, "・特薬"), "2.あり", "1.なし")
        End Get
    End Property

    ''' <summary>
    ''' Same test as 対象_76_准看護師, but returns a label instead of a Boolean and works for any kind.
    ''' </summary>
    Public ReadOnly Property 対象_3X_療養管理_准看護師() As String
        Get
            Return IIf(0 < InStr(対象_サービスコード名称, "・准看"), "2.該当", "1.非該当")
        End Get
    End Property

    ''' <summary>
    ''' For 31 or 34, "薬剤師居宅療養Ⅰ" gives 医療機関 and "…Ⅱ" gives 薬局. Any other name, or any other kind,
    ''' gives "".
    ''' </summary>
    Public ReadOnly Property 対象_3X_療養管理_医療機関または薬局の薬剤師() As String
        Get
            If (31 = Me.Intサービス種類) OrElse
               (34 = Me.Intサービス種類) Then
                If (0 < InStr(対象_サービスコード名称, "薬剤師居宅療養Ⅰ")) Then
                    Return "1.医療機関"
                ElseIf (0 < InStr(対象_サービスコード名称, "薬剤師居宅療養Ⅱ")) Then
                    Return "2.薬局"
                End If
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property 対象_3X_療養管理_がん患者() As String
        Get
            If (31 = Me.Intサービス種類) OrElse
               (34 = Me.Intサービス種類) Then
                ' Needs "Ⅱ" plus one of the full-width digits ２, ４ or ６ anywhere in the name. For
                ' example, "…Ⅱ２" gives "2.該当", while half-width "2" does not match.
                Return IIf((0 < InStr(対象_サービスコード名称, "Ⅱ")) AndAlso
                           ((0 < InStr(対象_サービスコード名称, "２")) OrElse
                            (0 < InStr(対象_サービスコード名称, "４")) OrElse
                            (0 < InStr(対象_サービスコード名称, "６"))), "2.該当", "1.非該当")
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Slot 02 with the "薬局：" label, for 31 and 34 only.
    ''' </summary>
    Public Property 対象_3X_療養管理_サポート薬局() As String
        Get
            If (31 = Me.Intサービス種類) OrElse
               (34 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目02, "薬局：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (31 = Me.Intサービス種類) OrElse
               (34 = Me.Intサービス種類) Then
                対象_個別項目02 = "薬局：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The numeric kinds are tested through Intサービス種類. Kinds starting with "A5" or "A6" are tested
    ''' on the first two characters of 対象_サービス種類, because those codes are not numbers.
    ''' </summary>
    Public Property 対象_XX_生活機能向上連携加算() As String
        Get
            If (15 = Me.Intサービス種類) OrElse
               (78 = Me.Intサービス種類) OrElse
               (38 = Me.Intサービス種類) OrElse
               (39 = Me.Intサービス種類) OrElse
               (68 = Me.Intサービス種類) OrElse
               (69 = Me.Intサービス種類) OrElse
               (72 = Me.Intサービス種類) OrElse
               (74 = Me.Intサービス種類) OrElse
               (73 = Me.Intサービス種類) OrElse
               (75 = Me.Intサービス種類) OrElse
               (76 = Me.Intサービス種類) OrElse
               (Mid(Me.対象_サービス種類, 1, 2) = "A5") OrElse
               (Mid(Me.対象_サービス種類, 1, 2) = "A6") Then
                Return Replace(対象_個別項目21, "生活：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (15 = Me.Intサービス種類) OrElse
                (78 = Me.Intサービス種類) OrElse
                (38 = Me.Intサービス種類) OrElse
                (39 = Me.Intサービス種類) OrElse
                (68 = Me.Intサービス種類) OrElse
                (69 = Me.Intサービス種類) OrElse
                (72 = Me.Intサービス種類) OrElse
                (74 = Me.Intサービス種類) OrElse
                (73 = Me.Intサービス種類) OrElse
                (75 = Me.Intサービス種類) OrElse
                (76 = Me.Intサービス種類) OrElse
                (Mid(Me.対象_サービス種類, 1, 2) = "A5") OrElse
                (Mid(Me.対象_サービス種類, 1, 2) = "A6") Then
                対象_個別項目21 = "生活：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 22 with the "栄養：" label, for the listed numeric kinds and for the A5 and A6 kinds,
    ''' tested the same way as 生活.
    ''' </summary>
    Public Property 対象_XX_栄養スクリーニング加算() As String
        Get
            If (72 = Me.Intサービス種類) OrElse
                (74 = Me.Intサービス種類) OrElse
                (73 = Me.Intサービス種類) OrElse
                (75 = Me.Intサービス種類) OrElse
                (77 = Me.Intサービス種類) OrElse
                (15 = Me.Intサービス種類) OrElse
                (78 = Me.Intサービス種類) OrElse
                (16 = Me.Intサービス種類) OrElse
                (66 = Me.Intサービス種類) OrElse
                (Mid(Me.対象_サービス種類, 1, 2) = "A5") OrElse
                (Mid(Me.対象_サービス種類, 1, 2) = "A6") Then

                Return Replace(対象_個別項目22, "栄養：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If (72 = Me.Intサービス種類) OrElse
                (74 = Me.Intサービス種類) OrElse
                (73 = Me.Intサービス種類) OrElse
                (75 = Me.Intサービス種類) OrElse
                (77 = Me.Intサービス種類) OrElse
                (15 = Me.Intサービス種類) OrElse
                (78 = Me.Intサービス種類) OrElse
                (16 = Me.Intサービス種類) OrElse
                (66 = Me.Intサービス種類) OrElse
                (Mid(Me.対象_サービス種類, 1, 2) = "A5") OrElse
                (Mid(Me.対象_サービス種類, 1, 2) = "A6") Then
                対象_個別項目22 = "栄養：" & value
            End If
        End Set
    End Property

    '#####################################################################################
    '99-0.保険外
    Public Property 対象_99_保険外コード As String
        Get
            ' The 99 properties without a kind check (コード, 単位, 時間, 重複, 情報1-3, 事業所名) write slots
            ' 01-07 and 09 for any record, replacing whatever label another kind had stored there.
            Return Replace(対象_個別項目01, "Code：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目01 = "Code：" & Value
        End Set
    End Property

    Public Property 対象_99_サービス単位 As String
        Get
            ' Slot 02 under "単位：", the same slot that 初期, 独自 and 薬局 use on other kinds.
            Return Replace(対象_個別項目02, "単位：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目02 = "単位：" & Value
        End Set
    End Property

    Public Property 対象_99_時間指定区分 As String
        Get
            ' Slot 03, also used by 開始 for 73, 75 and 77.
            Return Replace(対象_個別項目03, "時間：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目03 = "時間：" & Value
        End Set
    End Property

    Public Property 対象_99_時間重複チェック As String
        Get
            Return Replace(対象_個別項目04, "重複：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目04 = "重複：" & Value
        End Set
    End Property

    Public Property 対象_99_情報1 As String
        Get
            Return Replace(対象_個別項目05, "他１：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目05 = "他１：" & Value
        End Set
    End Property

    Public Property 対象_99_情報2 As String
        Get
            Return Replace(対象_個別項目06, "他２：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目06 = "他２：" & Value
        End Set
    End Property

    Public Property 対象_99_情報3 As String
        Get
            Return Replace(対象_個別項目07, "他３：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目07 = "他３：" & Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the neighbouring 99 properties, this one is gated to kind 99, so other kinds read ""
    ''' and cannot overwrite 医減 or 区分 in slot 08.
    ''' </summary>
    Public Property 対象_99_単価() As String
        Get
            If (99 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目08, "単価：", "")
            End If
            Return ""
        End Get
        Set(ByVal Value As String)
            If (99 = Me.Intサービス種類) Then
                対象_個別項目08 = "単価：" & Value
            End If
        End Set
    End Property

    Public Property 対象_99_保険外事業所名 As String
        Get
            Return Replace(対象_個別項目09, "名称：", "")
        End Get
        Set(ByVal Value As String)
            対象_個別項目09 = "名称：" & Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 10 under "単価本体：", gated to kind 99 like 単価. It is kept separate from 単価 in slot 08, so
    ''' both values can be set on the same record.
    ''' </summary>
    Public Property 対象_99_単価本体() As String
        Get
            If (99 = Me.Intサービス種類) Then
                Return Replace(対象_個別項目10, "単価本体：", "")
            End If
            Return ""
        End Get
        Set(ByVal Value As String)
            If (99 = Me.Intサービス種類) Then
                対象_個別項目10 = "単価本体：" & Value
            End If
        End Set
    End Property

    '#####################################################################################
End Class
