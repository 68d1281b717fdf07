' Exposes each care-schedule add-on, reduction or billing choice as a named property that reads
' and writes one of the generic 対象_個別項目NN text slots. Most string properties store a short label
' ending in a full-width colon, followed by the value, and strip that label again on read. Date
' properties store the label plus a date formatted by fc.d日付関係.西暦YMD and parse it back, yielding a
' default DateTime when the text is not a date. Many service types reuse the same slot under
' different labels, so many properties check Intサービス種類; for other types they return a fixed
' default and ignore writes. A few read-only properties instead derive a choice by searching
' 対象_サービスコード名称 for marker text.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c週間DB_データ
    Implements I介護スケジュール_初回加算

    '特定で既存のProperty名で持っててもそれを使ってもいいけど
    'とりあえず☆ここでは16_社会参加支援加算(生活)で作る。

    Public Property 対象_13_介護連携強化加算 As String
        Get
            ' Only service type 13 uses 個別項目08 for this value. Other types get "" on read and
            ' their writes are dropped, so the slot stays free for 対象_16_療法士体制強化 ("療法：") and
            ' 対象_66_リハビリマネジメント加算 ("マネ：").
            Select Case Intサービス種類
                ' Replace removes every occurrence of the label, not just a leading one. For
                ' example, "連携：2.あり" reads back as "2.あり", and a value set as "連携：x" is stored as
                ' "連携：連携：x" and reads back as "x".
                Case 13 : Return Replace(対象_個別項目08, "連携：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 13 : 対象_個別項目08 = "連携：" & value
            End Select
        End Set
    End Property

    ''' <summary>The same 介護連携強化加算 value under the name the nursing billing code reads and sets.</summary>
    Public Property czi As String
        Get
            ' Delegating keeps the service-type check, so this alias reads a value and accepts
            ' writes only for type 13.
            Return 対象_13_介護連携強化加算
        End Get
        Set(value As String)
            対象_13_介護連携強化加算 = value
        End Set
    End Property

    ''' <summary>
    ''' There is no service-type check here. 個別項目09 is also written by 対象_16_月単位_退院日 ("退院：") and
    ''' 対象_66_…減算 ("リ継："). If one of those ran last, this getter returns that text with its other
    ''' label still attached.
    ''' </summary>
    Public Property 対象_13_初回加算 As String
        Get
            Return Replace(対象_個別項目09, "初回：", "")
        End Get

        Set(value As String)
            対象_個別項目09 = "初回：" & value
        End Set
    End Property

    Public Property 対象_13_区分_特別管理 As String
        Get
            Select Case Intサービス種類
                ' 個別項目10 is shared with 対象_15/78_個別送迎体制強化加算 ("療送：") and 対象_16_生活行為向上リハ加算 ("生活：").
                ' Gating by type keeps them from reading each other's text. 対象_63_区分_特別管理 uses the
                ' same slot and label without a type check.
                Case 13, 63, 76, 77 : Return Replace(対象_個別項目10, "特別：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 13, 63, 76, 77 : 対象_個別項目10 = "特別：" & value
            End Select
        End Set
    End Property

    ''' <summary>
    '''初回/03/07/10連携
    ''' </summary>
    Public Property 対象_13_介護連携強化加算_出席日 As DateTime
        Get
            ' Assigning to the property's own name inside Get sets the return value. It starts as
            ' New DateTime (0001-01-01 00:00) and is overwritten only when the stripped text
            ' passes IsDate, so an empty or non-date slot returns that default. Unlike the next
            ' date property, this getter and setter ignore the service type.
            Dim S As String = Replace(対象_個別項目11, "出席：", "")
            対象_13_介護連携強化加算_出席日 = New DateTime
            If IsDate(S) Then
                対象_13_介護連携強化加算_出席日 = DateJp.CDate(S)
            End If
        End Get
        Set(value As DateTime)
            対象_個別項目11 = "出席：" & fc.d日付関係.西暦YMD(value)
        End Set
    End Property

    Public Property 対象_13_退院時共同指導加算_指導日 As DateTime
        Get
            Dim S As String = Replace(対象_個別項目12, "指導：", "")
            Dim ret As New DateTime
            ' Only types 13, 63, 76 and 77 parse the slot; every other type gets the default
            ' DateTime even if 個別項目12 holds a date. That slot also carries 対象_16_重度療養加算_摘要_利用者の状態
            ' under the label "状態：".
            Select Case Intサービス種類
                Case 13, 63, 76, 77
                    If IsDate(S) Then
                        ret = DateJp.CDate(S)
                    End If
            End Select
            Return ret
        End Get
        Set(value As DateTime)
            Select Case Intサービス種類
                ' For other service types the write is silently skipped, leaving 個別項目12 as it was.
                Case 13, 63, 76, 77 : 対象_個別項目12 = "指導：" & fc.d日付関係.西暦YMD(value)
            End Select
        End Set
    End Property

    ''' <summary>　''訪看療養_退院時共同指導加算
    '''２回目指導の場合に使用
    ''' </summary>
    Public Property 対象_7X_退院時共同指導加算_指導日2回目 As DateTime
        Get
            Dim ret As DateTime
            ' The Case Else value Nothing is, for a DateTime, the same default as New DateTime.
            ' Both a non-date slot and any type other than 76 or 77 therefore return 0001-01-01.
            ' The setter has no type check, so it writes "退２：" for any type, while this getter
            ' parses it only for 76 and 77.
            Select Case Intサービス種類
                Case 76, 77
                    Dim S As String = Replace(対象_個別項目15, "退２：", "")
                    ret = New DateTime
                    If IsDate(S) Then
                        ret = DateJp.CDate(S)
                    End If
                Case Else
                    ret = Nothing
            End Select
            Return ret
        End Get
        Set(value As DateTime)
            対象_個別項目15 = "退２：" & fc.d日付関係.西暦YMD(value)
        End Set
    End Property


    ''' <summary>
    '''訪看療養_看護体制強化加算
    ''' </summary>
    Public Property 対象_13_看護体制強化加算 As String
        Get
            ' 個別項目16 carries three values under different labels, each gated to different types:
            ' "療養：" for 13 and 63 here, "移行：" for type 14 and "地域：" for type 16. For any one type,
            ' at most one of them reads the slot.
            Select Case Intサービス種類
                Case 13, 63 : Return Replace(対象_個別項目16, "療養：", "")
                Case Else : Return ""
            End Select

        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 13, 63 : 対象_個別項目16 = "療養：" & value
            End Select
        End Set
    End Property

    Public Property 対象_14_短期集中 As String
        Get
            ' 個別項目01 has no type check here. It is also written under "入浴：", "集中：", "運動：" and
            ' "２４：", and raw by the 61/A1/A2 properties. The last setter decides the label, and a
            ' foreign label comes back unstripped.
            Return Replace(対象_個別項目01, "リハ：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "リハ：" & value
        End Set
    End Property

    Public Property 対象_14_月単位_退院日 As DateTime
        Get
            ' This is the same parse pattern as the 16 and 64 退院日 properties. A slot without a
            ' valid date after the label is removed returns 0001-01-01.
            Dim S As String = Replace(対象_個別項目02, "退院：", "")
            Dim ret As New DateTime
            If IsDate(S) Then
                ret = DateJp.CDate(S)
            End If
            Return ret
        End Get
        Set(value As DateTime)
            対象_個別項目02 = "退院：" & fc.d日付関係.西暦YMD(value)
        End Set
    End Property

    Public Property 対象_14_訪問介護連携加算 As String
        Get
            ' 対象_64_訪問介護連携加算 uses the same slot and label, so both properties always return the
            ' same text.
            Return Replace(対象_個別項目03, "介護：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "介護：" & value
        End Set
    End Property

    Public Property 対象_14_リハビリマネジメント加算 As String
        Get
            ' 対象_16_リハビリマネジメント加算 uses the same slot and label with no type check. For type 14 it
            ' therefore sees this value, while this getter returns "" for type 16.
            Select Case Intサービス種類
                Case 14 : Return Replace(対象_個別項目04, "リハ：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 14 : 対象_個別項目04 = "リハ：" & value
            End Select
        End Set
    End Property

    Public Property 対象_14_医師が計画作成に関わっていない減算 As String
        Get
            Select Case Intサービス種類
                Case 14 : Return Replace(対象_個別項目05, "関無：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 14 : 対象_個別項目05 = "関無：" & value
            End Select
        End Set
    End Property

    Public Property 対象_14_社会参加支援加算 As String
        Get
            Select Case Intサービス種類
                Case 14 : Return Replace(対象_個別項目16, "移行：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 14 : 対象_個別項目16 = "移行：" & value
            End Select
        End Set
    End Property

    Public Property 対象_通所_入浴 As String
        Get
            ' The 通所 properties have no type check. 対象_通所_栄養改善サービス and 対象_通所_口腔機能向上 share slots 02
            ' and 03 and their labels with the 6X properties, so each pair always reads the same
            ' stored text.
            Return Replace(対象_個別項目01, "入浴：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "入浴：" & value
        End Set
    End Property

    Public Property 対象_通所_栄養改善サービス As String
        Get
            Return Replace(対象_個別項目02, "栄養：", "")
        End Get
        Set(value As String)
            対象_個別項目02 = "栄養：" & value
        End Set
    End Property

    Public Property 対象_通所_口腔機能向上 As String
        Get
            Return Replace(対象_個別項目03, "口腔：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "口腔：" & value
        End Set
    End Property

    Public Property 対象_15_機能訓練 As String
        Get
            Return Replace(対象_個別項目04, "機能：", "")
        End Get
        Set(value As String)
            対象_個別項目04 = "機能：" & value
        End Set
    End Property

    Public Property 対象_15_認知症加算 As String
        Get
            ' Other service types get "1.なし", a valid "none" choice, instead of "". The 認知, ケア, 療送
            ' and 療浴 properties for types 15 and 78 all follow this pattern.
            Select Case Intサービス種類
                Case 15 : Return Replace(対象_個別項目05, "認知：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目05 = "認知：" & value
            End Select
        End Set
    End Property

    Public Property 対象_15_中重度者ケア体制加算 As String
        Get
            Select Case Intサービス種類
                Case 15 : Return Replace(対象_個別項目13, "ケア：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目13 = "ケア：" & value
            End Select
        End Set
    End Property

    Public Property 対象_15_個別送迎体制強化加算 As String
        Get
            Select Case Intサービス種類
                ' The label "療送：" in 個別項目10 only has meaning for type 15. A type-13 record holding
                ' "特別：…" in the same slot is never read through this property.
                Case 15 : Return Replace(対象_個別項目10, "療送：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目10 = "療送：" & value
            End Select
        End Set
    End Property

    Public Property 対象_15_入浴介助体制強化加算 As String
        Get
            Select Case Intサービス種類
                Case 15 : Return Replace(対象_個別項目11, "療浴：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目11 = "療浴：" & value
            End Select
        End Set
    End Property

    Public Property 対象_15_生活相談員配置等加算 As String
        Get
            ' Unlike the 認知症, ケア and 送迎 properties above, this and the ADL and 共生型 properties
            ' return "" for other service types.
            Select Case Intサービス種類
                Case 15 : Return Replace(対象_個別項目23, "生配：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目23 = "生配：" & value
            End Select
        End Set
    End Property

    Public Property 対象_15_ADL維持等加算 As String
        Get
            Select Case Intサービス種類
                ' The label starts with a full-width "Ａ", so text written with an ASCII "A" would
                ' not be stripped.
                Case 15 : Return Replace(対象_個別項目19, "Ａ維：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目19 = "Ａ維：" & value
            End Select
        End Set
    End Property

    Public Property 対象_15_共生型 As String
        Get
            Select Case Intサービス種類
                Case 15 : Return Replace(対象_個別項目24, "共生：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 15 : 対象_個別項目24 = "共生：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_機能訓練 As String
        Get
            ' The type-78 properties mirror the type-15 set on the same slots and labels. The
            ' gated ones answer only for their own type, but 機能訓練 has no check in either set, so
            ' 対象_15_機能訓練 and 対象_78_機能訓練 always agree.
            Return Replace(対象_個別項目04, "機能：", "")
        End Get
        Set(value As String)
            対象_個別項目04 = "機能：" & value
        End Set
    End Property

    Public Property 対象_78_認知症加算 As String
        Get
            Select Case Intサービス種類
                ' For a type-15 record this returns "1.なし" even though 個別項目05 holds a "認知：" value,
                ' because only type 78 is read here.
                Case 78 : Return Replace(対象_個別項目05, "認知：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目05 = "認知：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_中重度者ケア体制加算 As String
        Get
            Select Case Intサービス種類
                Case 78 : Return Replace(対象_個別項目13, "ケア：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目13 = "ケア：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_個別送迎体制強化加算 As String
        Get
            Select Case Intサービス種類
                Case 78 : Return Replace(対象_個別項目10, "療送：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目10 = "療送：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_入浴介助体制強化加算 As String
        Get
            Select Case Intサービス種類
                Case 78 : Return Replace(対象_個別項目11, "療浴：", "")
                Case Else : Return "1.なし"
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目11 = "療浴：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_生活相談員配置等加算 As String
        Get
            Select Case Intサービス種類
                Case 78 : Return Replace(対象_個別項目23, "生配：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目23 = "生配：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_ADL維持等加算 As String
        Get
            Select Case Intサービス種類
                Case 78 : Return Replace(対象_個別項目19, "Ａ維：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目19 = "Ａ維：" & value
            End Select
        End Set
    End Property

    Public Property 対象_78_共生型 As String
        Get
            Select Case Intサービス種類
                Case 78 : Return Replace(対象_個別項目24, "共生：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 78 : 対象_個別項目24 = "共生：" & value
            End Select
        End Set
    End Property

    Public ReadOnly Property 対象_通所_日常生活上の世話 As String
        Get
            ' The value is derived on every read from the service code name and never stored. Any
            ' of the six markers "・延１" to "・延６" gives "2.あり". For example, a name containing "・延３"
            ' returns "2.あり", and a name with none of them returns "1.なし".
            Return CStr(IIf(InStr(対象_サービスコード名称, "・延１") > 0 OrElse
                            InStr(対象_サービスコード名称, "・延２") > 0 OrElse
                            InStr(対象_サービスコード名称, "・延３") > 0 OrElse
                            InStr(対象_サービスコード名称, "・延４") > 0 OrElse
                            InStr(対象_サービスコード名称, "・延５") > 0 OrElse
                            InStr(対象_サービスコード名称, "・延６") > 0, "2.あり", "1.なし"))
        End Get
    End Property

    Public ReadOnly Property 対象_通所_大規模事業所減算 As String
        Get
            ' This uses the string 対象_サービス種類 converted by fc.ToInt, not Intサービス種類. For type 15, a
            ' "Ⅲ" or "Ⅳ" in the name counts; for type 16, "Ⅱ" or "Ⅲ" counts. The Roman numerals
            ' are single characters, so a name containing "Ⅲ" gives "2.該当" for both types, but a
            ' name containing only "Ⅱ" does so only for type 16.
            If fc.ToInt(対象_サービス種類, False) = 15 Then
                Return CStr(IIf(InStr(対象_サービスコード名称, "Ⅲ") > 0 OrElse InStr(対象_サービスコード名称, "Ⅳ") > 0, "2.該当", "1.非該当"))
            ElseIf fc.ToInt(対象_サービス種類, False) = 16 Then
                Return CStr(IIf(InStr(対象_サービスコード名称, "Ⅱ") > 0 OrElse InStr(対象_サービスコード名称, "Ⅲ") > 0, "2.該当", "1.非該当"))
            Else
                ' Any other service type, or a value that does not convert to 15 or 16, is always
                ' reported as not applicable.
                Return "1.非該当"
            End If
        End Get
    End Property

    Public Property 対象_16_リハビリマネジメント加算 As String
        Get
            Return Replace(対象_個別項目04, "リハ：", "")
        End Get
        Set(value As String)
            対象_個別項目04 = "リハ：" & value
        End Set
    End Property

    Public Property 対象_16_短期集中リハ As String
        Get
            ' 個別項目05 is shared with 認知症加算 ("認知："), 関無, and the 65/A5/A6 "生活：" properties. This
            ' getter has no type check, so it returns their text unchanged.
            Return Replace(対象_個別項目05, "短リ：", "")
        End Get
        Set(value As String)
            対象_個別項目05 = "短リ：" & value
        End Set
    End Property

    Public Property 対象_16_生活行為向上リハ加算 As String
        Get
            Select Case Intサービス種類
                Case 16 : Return Replace(対象_個別項目10, "生活：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 16 : 対象_個別項目10 = "生活：" & value
            End Select
        End Set
    End Property

    Public Property 対象_16_中重度者ケア体制加算 As String
        Get
            Select Case Intサービス種類
                Case 16 : Return Replace(対象_個別項目13, "ケア：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 16 : 対象_個別項目13 = "ケア：" & value
            End Select
        End Set
    End Property

    Public Property 対象_16_生活リハ後の継続減算 As String
        Get
            Select Case Intサービス種類
                Case 16 : Return Replace(対象_個別項目14, "継減：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 16 : 対象_個別項目14 = "継減：" & value
            End Select
        End Set
    End Property

    Public Property 対象_16_社会参加支援加算 As String
        Get
            ' This is the "地域：" user of 個別項目16 that the class's own note refers to. It is gated to
            ' type 16 so it never reads the type-13 "療養：" or type-14 "移行：" text.
            Select Case Intサービス種類
                Case 16 : Return Replace(対象_個別項目16, "地域：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 16 : 対象_個別項目16 = "地域：" & value
            End Select
        End Set
    End Property

    Public Property 対象_16_認知症短期集中リハ As String
        Get
            Return Replace(対象_個別項目07, "認リ：", "")
        End Get
        Set(value As String)
            対象_個別項目07 = "認リ：" & value
        End Set
    End Property

    Public Property 対象_16_療法士体制強化 As String
        Get
            Select Case Intサービス種類
                Case 16 : Return Replace(対象_個別項目08, "療法：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 16 : 対象_個別項目08 = "療法：" & value
            End Select
        End Set
    End Property

    Public Property 対象_16_月単位_退院日 As DateTime
        Get
            ' 個別項目09 is also written by 対象_13_初回加算 under "初回：". Text that fails IsDate after
            ' removing "退院：" yields the default DateTime.
            Dim S As String = Replace(対象_個別項目09, "退院：", "")
            Dim ret As New DateTime
            If IsDate(S) Then
                ret = DateJp.CDate(S)
            End If
            Return ret
        End Get
        Set(value As DateTime)
            対象_個別項目09 = "退院：" & fc.d日付関係.西暦YMD(value)
        End Set
    End Property

    Public Property 対象_16_重度療養管理加算 As String
        Get
            ' There is no type check, so 個別項目11 may hold 出席日 ("出席：") or 療浴 text. That text then
            ' returns with its own label intact.
            Return Replace(対象_個別項目11, "重度：", "")
        End Get
        Set(value As String)
            対象_個別項目11 = "重度：" & value
        End Set
    End Property

    Public Property 対象_16_重度療養加算_摘要_利用者の状態 As String
        Get
            Return Replace(対象_個別項目12, "状態：", "")
        End Get
        Set(value As String)
            対象_個別項目12 = "状態：" & value
        End Set
    End Property

    Public Property 対象_16_リハ提供体制加算 As String
        Get
            ' Reads have no type check, but writes are accepted only for type 16. Other types can
            ' see whatever 個別項目17 holds, minus any "提体：", yet cannot change it through this
            ' property.
            Return Replace(対象_個別項目17, "提体：", "")
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 16 : 対象_個別項目17 = "提体：" & value
            End Select
        End Set
    End Property

    Public Property 対象_61_予防訪問介護_介護費区分 As String
        Get
            ' 61, A1 and A2 all pass 個別項目01 through with no label, so the three are identical
            ' views. They return the labelled text if another property wrote the slot last.
            Return 対象_個別項目01
        End Get
        Set(value As String)
            対象_個別項目01 = value
        End Set
    End Property

    Public Property 対象_A1_訪問型サービス_介護費区分 As String
        Get
            Return 対象_個別項目01
        End Get
        Set(value As String)
            対象_個別項目01 = value
        End Set
    End Property

    Public Property 対象_A2_訪問型サービス_介護費区分 As String
        Get
            Return 対象_個別項目01
        End Get
        Set(value As String)
            対象_個別項目01 = value
        End Set
    End Property

    Public ReadOnly Property 対象_62_介護職員２人 As String
        Get
            ' Derived from the service code name: any "・職員" marker gives "2.該当", otherwise
            ' "1.非該当".
            Return CStr(IIf(InStr(対象_サービスコード名称, "・職員") > 0, "2.該当", "1.非該当"))
        End Get
    End Property

    Public Property 対象_63_月１回_緊急時訪問 As String
        Get
            Return Replace(対象_個別項目03, "緊急：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "緊急：" & value
        End Set
    End Property

    Public Property 対象_63_月１回_特別管理 As String
        Get
            Return Replace(対象_個別項目04, "特別：", "")
        End Get
        Set(value As String)
            対象_個別項目04 = "特別：" & value
        End Set
    End Property

    Public Property 対象_63_区分_特別管理 As String
        Get
            ' This reads and writes exactly what 対象_13_区分_特別管理 does for types 13, 63, 76 and 77,
            ' but it has no type check, so it also works for other types.
            Return Replace(対象_個別項目10, "特別：", "")
        End Get
        Set(value As String)
            対象_個別項目10 = "特別：" & value
        End Set
    End Property

    Public Property 対象_64_集中リハビリ As String
        Get
            ' Type 64 follows the type-14 layout on slots 01–03. Only slot 01's label differs
            ' ("集中：" versus "リハ："); slots 02 and 03 use the same labels, so those properties
            ' always read the same values as the type-14 ones.
            Return Replace(対象_個別項目01, "集中：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "集中：" & value
        End Set
    End Property

    Public Property 対象_64_月単位_退院日 As DateTime
        Get
            Dim S As String = Replace(対象_個別項目02, "退院：", "")
            Dim ret As New DateTime
            If IsDate(S) Then
                ret = DateJp.CDate(S)
            End If
            Return ret
        End Get
        Set(value As DateTime)
            対象_個別項目02 = "退院：" & fc.d日付関係.西暦YMD(value)
        End Set
    End Property

    Public Property 対象_64_訪問介護連携加算 As String
        Get
            Return Replace(対象_個別項目03, "介護：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "介護：" & value
        End Set
    End Property

    Public Property 対象_64_医師が計画作成に関わっていない減算 As String
        Get
            Select Case Intサービス種類
                Case 64 : Return Replace(対象_個別項目05, "関無：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 64 : 対象_個別項目05 = "関無：" & value
            End Select
        End Set
    End Property

    Public Property 対象_64_リハビリマネジメント加算 As String
        Get
            ' The type-64 value lives in 個別項目06 under "マネ：", whereas 対象_66_リハビリマネジメント加算 uses
            ' 個別項目08 with the same label.
            Select Case Intサービス種類
                Case 64 : Return Replace(対象_個別項目06, "マネ：", "")
                Case Else : Return ""
            End Select
        End Get
        Set(value As String)
            Select Case Intサービス種類
                Case 64 : 対象_個別項目06 = "マネ：" & value
            End Select
        End Set
    End Property

    Public Property 対象_66_リハビリマネジメント加算 As String
        Get
            Return Replace(対象_個別項目08, "マネ：", "")
        End Get
        Set(value As String)
            対象_個別項目08 = "マネ：" & value
        End Set
    End Property

    Public Property 対象_66_生活行為向上リハ実施加算 As String
        Get
            ' 個別項目07 is also written by 対象_16_認知症短期集中リハ under "認リ：". Neither property checks the
            ' type.
            Return Replace(対象_個別項目07, "生向：", "")
        End Get
        Set(value As String)
            対象_個別項目07 = "生向：" & value
        End Set
    End Property

    Public Property 対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 As String
        Get
            Return Replace(対象_個別項目09, "リ継：", "")
        End Get
        Set(value As String)
            対象_個別項目09 = "リ継：" & value
        End Set
    End Property

    Public Property 対象_6X_運動器機能 As String
        Get
            Return Replace(対象_個別項目01, "運動：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "運動：" & value
        End Set
    End Property

    Public Property 対象_6X_栄養改善 As String
        Get
            Return Replace(対象_個別項目02, "栄養：", "")
        End Get
        Set(value As String)
            対象_個別項目02 = "栄養：" & value
        End Set
    End Property

    Public Property 対象_6X_口腔機能向上 As String
        Get
            Return Replace(対象_個別項目03, "口腔：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "口腔：" & value
        End Set
    End Property

    Public Property 対象_6X_事業所評価 As String
        Get
            ' 個別項目04 is shared with 機能訓練 ("機能：") and the リハ properties ("リハ："). Whichever setter
            ' ran last decides which of these getters sees a clean value.
            Return Replace(対象_個別項目04, "評価：", "")
        End Get
        Set(value As String)
            対象_個別項目04 = "評価：" & value
        End Set
    End Property

    Public Property 対象_65_生活機能向上グループ活動加算 As String
        Get
            ' 65, A5 and A6 use the same slot and label, so all three return the same text, and
            ' setting any one changes the others.
            Return Replace(対象_個別項目05, "生活：", "")
        End Get
        Set(value As String)
            対象_個別項目05 = "生活：" & value
        End Set
    End Property

    Public Property 対象_A5_生活機能向上グループ活動加算 As String
        Get
            Return Replace(対象_個別項目05, "生活：", "")
        End Get
        Set(value As String)
            対象_個別項目05 = "生活：" & value
        End Set
    End Property

    Public Property 対象_A6_生活機能向上グループ活動加算 As String
        Get
            Return Replace(対象_個別項目05, "生活：", "")
        End Get
        Set(value As String)
            対象_個別項目05 = "生活：" & value
        End Set
    End Property

    Public Property 対象_6X_選択的サービス複数実施加算 As String
        Get
            ' 個別項目06 is also used by 対象_64_リハビリマネジメント加算 under "マネ：", which reads it only for type
            ' 64.
            Return Replace(対象_個別項目06, "選択：", "")
        End Get
        Set(value As String)
            対象_個別項目06 = "選択：" & value
        End Set
    End Property

    Public ReadOnly Property 対象_71_夜間訪問_介護費区分 As String
        Get
            ' Ⅰ is tested before Ⅱ. Since "Ⅱ" is one character, "夜間訪問介護Ⅱ" never matches the Ⅰ
            ' test. A name containing neither marker returns "".
            If InStr(対象_サービスコード名称, "夜間訪問介護Ⅰ") > 0 Then
                Return "1.（Ⅰ）"
            ElseIf InStr(対象_サービスコード名称, "夜間訪問介護Ⅱ") > 0 Then
                Return "2.（Ⅱ）"
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property 対象_71_夜間訪問_サービス区分 As String
        Get
            ' The first match wins, in the order 基本, 定期, 随時訪問Ⅰ, 随時訪問Ⅱ. For example, a name
            ' containing both "基本" and "定期" yields "0.基本", and one containing none yields "". The
            ' nested IIf calls evaluate every InStr each time, which has no side effects.
            Return CStr(IIf(InStr(対象_サービスコード名称, "基本") > 0, "0.基本",
                        CStr(IIf(InStr(対象_サービスコード名称, "定期") > 0, "3.定期巡回",
                        CStr(IIf(InStr(対象_サービスコード名称, "随時訪問Ⅰ") > 0, "1.随時(Ⅰ)",
                        CStr(IIf(InStr(対象_サービスコード名称, "随時訪問Ⅱ") > 0, "2.随時(Ⅱ)", ""))))))))
        End Get
    End Property

    Public Property 対象_71_夜間訪問_２４時間通報対応加算 As String
        Get
            ' 個別項目01 is also the raw 介護費区分 slot for 61, A1 and A2. Writing here replaces that
            ' value with "２４：" text, and those properties then return it with the label attached.
            Return Replace(対象_個別項目01, "２４：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "２４：" & value
        End Set
    End Property
End Class
