' Exposes typed, service-kind-specific settings of a monthly record by packing them into a fixed
' set of generic string slots, 対象_個別項目NN. A setter stores a value as a short label, a full-width
' colon and the value, and the matching getter strips that label with Replace. Most accessors test
' Intサービス種類 first, so one slot carries different meanings for different service kinds. For a kind
' that doesn't match, a getter returns a default such as "1.なし" or "" and a setter leaves the slot
' untouched. The 17 group parses numeric slots, returning Integer.MinValue when the text is not
' numeric, and reads the product name from a cache keyed by the registration code.
Imports FcStandardReports
Imports FcMcsProvider
Imports FcFaxProvider
Imports FCLib
Imports SeltaLor

Partial Public Class c月間DB_データ
    Implements IComparable
    Implements I介護スケジュール_初回加算

    ''' <summary>
    ''' Parsed with fc.ToInt only by 対象_通所_大規模事業所減算; every other accessor here branches on Intサービス種類
    ''' instead.
    ''' </summary>
    Public 対象_サービス種類 As String
    Public 対象_サービスコード名称 As String
    ''' <summary>
    ''' Generic slots, each holding "label：value", where the label depends on which accessor last
    ''' wrote it. For example 対象_個別項目10 holds 特別 for kinds 13/63/76/77, 療送 for 15/78 and 生活 for 16.
    ''' Reading a slot through an accessor with a different label returns the raw text unchanged.
    ''' </summary>
    Public 対象_個別項目01 As String
    Public 対象_個別項目02 As String
    Public 対象_個別項目03 As String
    Public 対象_個別項目04 As String
    Public 対象_個別項目05 As String
    Public 対象_個別項目06 As String
    Public 対象_個別項目07 As String
    Public 対象_個別項目08 As String
    Public 対象_個別項目10 As String
    Public 対象_個別項目11 As String
    Public 対象_個別項目12 As String
    Public 対象_個別項目13 As String
    Public 対象_個別項目14 As String
    Public 対象_個別項目16 As String
    Public 対象_個別項目17 As String
    Public 対象_個別項目19 As String
    Public 対象_個別項目23 As String
    Public 対象_個別項目24 As String

    Public Property 対象_13_区分_特別管理 As String
        Get
            ' Kinds 13, 63, 76 and 77 share the 特別 label. Replace removes every occurrence of the
            ' label, not only a leading one, so "特別：2.あり" reads back as "2.あり".
            If Intサービス種類 = 13 OrElse Intサービス種類 = 63 Then
                Return Replace(対象_個別項目10, "特別：", "")
            ElseIf Intサービス種類 = 76 OrElse Intサービス種類 = 77 Then
                Return Replace(対象_個別項目10, "特別：", "")
            End If
            ' Any other kind reads as "", and the setter below ignores it.
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 13 OrElse Intサービス種類 = 63 Then
                対象_個別項目10 = "特別：" & value
            ElseIf Intサービス種類 = 76 OrElse Intサービス種類 = 77 Then
                対象_個別項目10 = "特別：" & value
            End If
        End Set
    End Property

    Public Property 対象_13_介護連携強化加算_出席日 As Date
        Get
            ' Only kind 13 keeps an attendance date here. Other kinds reuse 対象_個別項目11 for 死亡, 療浴
            ' or 重度.
            If Intサービス種類 = 13 Then
                ' Nothing gives the default Date, which the getter returns when the stripped text
                ' is not a valid date, including an empty slot.
                Dim iRtn As Date = Nothing
                If DateJpModule.IsDate(Replace(対象_個別項目11, "出席：", "")) Then iRtn = FCLib.DateJp.CDate(Replace(対象_個別項目11, "出席：", ""))
                Return iRtn
            End If
            Return Nothing
        End Get
        Set(value As Date)
            If Intサービス種類 = 13 Then
                対象_個別項目11 = "出席：" & fc.d日付関係.西暦YMD(value)
            End If
        End Set
    End Property

    Public Property 対象_7X_ターミナルケア As String
        Get
            ' Forwards both ways to 対象_13_ターミナルケア, so 76/77 records share that storage rather than
            ' having a slot of their own.
            Return 対象_13_ターミナルケア
        End Get
        Set(value As String)
            対象_13_ターミナルケア = value
        End Set
    End Property

    Public Property 対象_7X_死亡日 As Date
        Get
            If Intサービス種類 = 76 OrElse Intサービス種類 = 77 Then
                ' Same parse-or-default pattern as the attendance date, but the label is 死亡 and
                ' the kinds are 76/77.
                Dim iRtn As Date = Nothing
                If DateJpModule.IsDate(Replace(対象_個別項目11, "死亡：", "")) Then iRtn = FCLib.DateJp.CDate(Replace(対象_個別項目11, "死亡：", ""))
                Return iRtn
            End If
            Return Nothing
        End Get
        Set(value As Date)
            対象_13_死亡日 = value
            ' The value always goes to 対象_13_死亡日 first, whatever the kind. Only 76/77 then also
            ' write the slot, so the getter above reads back what was set only for those kinds.
            If Intサービス種類 = 76 OrElse Intサービス種類 = 77 Then
                対象_個別項目11 = "死亡：" & fc.d日付関係.西暦YMD(value)
            End If
        End Set
    End Property

    Public Property 対象_7X_区分_特別管理 As String
        Get
            ' Plain alias, sharing the slot and kind checks of the 13 property.
            Return 対象_13_区分_特別管理
        End Get
        Set(value As String)
            対象_13_区分_特別管理 = value
        End Set
    End Property

    Public Property 対象_14_短期集中 As String
        Get
            ' Kind 14 uses slot 01 with the リハ label. Other kinds read "1.なし" and can't write it.
            If Intサービス種類 = 14 Then Return Replace(対象_個別項目01, "リハ：", "")
            Return "1.なし"
        End Get
        Set(value As String)
            If Intサービス種類 = 14 Then 対象_個別項目01 = "リハ：" & value
        End Set
    End Property
    Public Property 対象_14_訪問介護連携加算 As String
        Get
            ' No service-kind check, so this reads and overwrites 対象_個別項目03 for any kind, the same
            ' slot that 口腔 and 価格 use.
            Return Replace(対象_個別項目03, "介護：", "")
        End Get
        Set(value As String)
            対象_個別項目03 = "介護：" & value
        End Set
    End Property
    Public Property 対象_14_リハビリマネジメント加算 As String
        Get
            ' Slot 04 is shared: リハ for 14, 機能 for 15/72/74/78, マネ for 16 and 連番 for 17.
            If Intサービス種類 = 14 Then Return Replace(対象_個別項目04, "リハ：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 14 Then 対象_個別項目04 = "リハ：" & value
        End Set
    End Property
    Public Property 対象_14_医師が計画作成に関わっていない減算 As String
        Get
            ' No kind check; slot 05 is also used by 認知, 短リ and 運搬.
            Return Replace(対象_個別項目05, "関無：", "")
        End Get
        Set(value As String)
            対象_個別項目05 = "関無：" & value
        End Set
    End Property
    Public Property 対象_14_社会参加支援加算 As String
        Get
            ' Same label and slot as 対象_16_社会参加支援加算; each accessor answers only for its own kind.
            If Intサービス種類 = 14 Then Return Replace(対象_個別項目16, "社会：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 14 Then 対象_個別項目16 = "社会：" & value
        End Set
    End Property

    Public Property 対象_通所_入浴 As String
        Get
            ' Kinds 15, 16, 72, 74 and 78 all use slot 01 with the 入浴 label. Both branches do the
            ' same thing.
            If Intサービス種類 = 15 OrElse Intサービス種類 = 16 OrElse Intサービス種類 = 72 Then
                Return Replace(対象_個別項目01, "入浴：", "")
            ElseIf Intサービス種類 = 74 OrElse Intサービス種類 = 78 Then
                Return Replace(対象_個別項目01, "入浴：", "")
            End If
            Return "1.なし"

        End Get
        Set(value As String)
            If Intサービス種類 = 15 OrElse Intサービス種類 = 16 OrElse Intサービス種類 = 72 Then
                対象_個別項目01 = "入浴：" & value
            ElseIf Intサービス種類 = 74 OrElse Intサービス種類 = 78 Then
                対象_個別項目01 = "入浴：" & value
            End If
        End Set
    End Property
    Public Property 対象_通所_栄養改善サービス As String
        Get
            ' Neither this nor 口腔 below checks the kind, so any record can read or overwrite these
            ' slots.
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
            ' Kinds 15, 72 and 74 are handled here. Kind 78 uses the same 機能 label in slot 04
            ' through 対象_78_機能訓練.
            If Intサービス種類 = 15 OrElse Intサービス種類 = 72 Then
                Return Replace(対象_個別項目04, "機能：", "")
            ElseIf Intサービス種類 = 74 Then
                Return Replace(対象_個別項目04, "機能：", "")
            End If
            Return "1.なし"
        End Get
        Set(value As String)
            If Intサービス種類 = 15 OrElse Intサービス種類 = 72 Then
                対象_個別項目04 = "機能：" & value
            ElseIf Intサービス種類 = 74 Then
                対象_個別項目04 = "機能：" & value
            End If
        End Set
    End Property
    Public Property 対象_15_認知症加算 As String
        Get
            ' The following 15 accessors answer only for kind 15. Their defaults differ: "1.なし"
            ' for 認知, ケア, 療送 and 療浴, "" for 生配, Ａ維 and 共生.
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目05, "認知：", "")
            Return "1.なし"
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目05 = "認知：" & value
        End Set
    End Property
    Public Property 対象_15_中重度者ケア体制加算 As String
        Get
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目13, "ケア：", "")
            Return "1.なし"
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目13 = "ケア：" & value
        End Set
    End Property
    Public Property 対象_15_個別送迎体制強化加算 As String
        Get
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目10, "療送：", "")
            Return "1.なし"
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目10 = "療送：" & value
        End Set
    End Property
    Public Property 対象_15_入浴介助体制強化加算 As String
        Get
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目11, "療浴：", "")
            Return "1.なし"
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目11 = "療浴：" & value
        End Set
    End Property
    Public Property 対象_15_生活相談員配置等加算 As String
        Get
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目23, "生配：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目23 = "生配：" & value
        End Set
    End Property
    Public Property 対象_15_ADL維持等加算 As String
        Get
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目19, "Ａ維：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目19 = "Ａ維：" & value
        End Set
    End Property
    Public Property 対象_15_共生型 As String
        Get
            If Intサービス種類 = 15 Then Return Replace(対象_個別項目24, "共生：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 15 Then 対象_個別項目24 = "共生：" & value
        End Set
    End Property
    Public Property 対象_78_機能訓練 As String
        Get
            ' Guard-first form of the same rule: any kind other than 78 reads "1.なし".
            If Not Intサービス種類 = 78 Then Return "1.なし"
            Return Replace(対象_個別項目04, "機能：", "")
        End Get
        Set(value As String)
            If Intサービス種類 = 78 Then 対象_個別項目04 = "機能：" & value
        End Set
    End Property
    Public Property 対象_78_認知症加算 As String
        Get
            ' Unlike the 15 versions, 認知, ケア, 療送 and 療浴 for 78 have no kind check. They use the
            ' same labels and slots, so on a kind-15 record they return the 15 values.
            Return Replace(対象_個別項目05, "認知：", "")
        End Get
        Set(value As String)
            対象_個別項目05 = "認知：" & value
        End Set
    End Property
    Public Property 対象_78_中重度者ケア体制加算 As String
        Get
            Return Replace(対象_個別項目13, "ケア：", "")
        End Get
        Set(value As String)
            対象_個別項目13 = "ケア：" & value
        End Set
    End Property
    Public Property 対象_78_個別送迎体制強化加算 As String
        Get
            Return Replace(対象_個別項目10, "療送：", "")
        End Get
        Set(value As String)
            対象_個別項目10 = "療送：" & value
        End Set
    End Property
    Public Property 対象_78_入浴介助体制強化加算 As String
        Get
            Return Replace(対象_個別項目11, "療浴：", "")
        End Get
        Set(value As String)
            対象_個別項目11 = "療浴：" & value
        End Set
    End Property
    Public Property 対象_78_生活相談員配置等加算 As String
        Get
            ' 生配, Ａ維 and 共生 for 78 do check the kind and share slots 23, 19 and 24 with their 15
            ' counterparts.
            If Intサービス種類 = 78 Then Return Replace(対象_個別項目23, "生配：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 78 Then 対象_個別項目23 = "生配：" & value
        End Set
    End Property
    Public Property 対象_78_ADL維持等加算 As String
        Get
            If Intサービス種類 = 78 Then Return Replace(対象_個別項目19, "Ａ維：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 78 Then 対象_個別項目19 = "Ａ維：" & value
        End Set
    End Property
    Public Property 対象_78_共生型 As String
        Get
            If Intサービス種類 = 78 Then Return Replace(対象_個別項目24, "共生：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 78 Then 対象_個別項目24 = "共生：" & value
        End Set
    End Property
    Public ReadOnly Property 対象_通所_日常生活上の世話 As String
        Get
            ' Derived from the service code name rather than stored. A name containing any of
            ' "・延１" to "・延６" gives "2.あり", and anything else, including "・延７", gives "1.なし".
            Return IIf(InStr(対象_サービスコード名称, "・延１") > 0 OrElse
                    InStr(対象_サービスコード名称, "・延２") > 0 OrElse
                    InStr(対象_サービスコード名称, "・延３") > 0 OrElse
                    InStr(対象_サービスコード名称, "・延４") > 0 OrElse
                    InStr(対象_サービスコード名称, "・延５") > 0 OrElse
                    InStr(対象_サービスコード名称, "・延６") > 0, "2.あり", "1.なし")

        End Get
    End Property
    Public ReadOnly Property 対象_通所_大規模事業所減算 As String
        Get
            ' For kind 15, a name containing Ⅲ or Ⅳ counts as 該当. For 16, the test is Ⅱ or Ⅲ, so a
            ' 16 name with only Ⅳ gives "1.非該当".
            If fc.ToInt(対象_サービス種類, False) = 15 Then
                'サービス名にⅢかⅣがあるか
                Return IIf(InStr(対象_サービスコード名称, "Ⅲ") > 0 OrElse InStr(対象_サービスコード名称, "Ⅳ") > 0, "2.該当", "1.非該当")
            ElseIf fc.ToInt(対象_サービス種類, False) = 16 Then
                Return IIf(InStr(対象_サービスコード名称, "Ⅱ") > 0 OrElse InStr(対象_サービスコード名称, "Ⅲ") > 0, "2.該当", "1.非該当")
            Else
                ' Kinds other than 15/16, or a 対象_サービス種類 that fc.ToInt can't parse as either, are
                ' always 非該当.
                Return "1.非該当"
            End If
        End Get
    End Property
    Public Property 対象_16_リハビリマネジメント加算 As String
        Get
            ' The following 16 accessors answer only for kind 16 and default to "". Each sits in
            ' its own slot with its own label: マネ 04, 短リ 05, 生活 10, ケア 13, 継減 14, 社会 16, 認リ 07, 療法
            ' 08, 提体 17.
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目04, "マネ：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目04 = "マネ：" & value
        End Set
    End Property
    Public Property 対象_16_短期集中リハ As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目05, "短リ：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目05 = "短リ：" & value
        End Set
    End Property
    Public Property 対象_16_生活行為向上リハ加算 As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目10, "生活：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目10 = "生活：" & value
        End Set
    End Property
    Public Property 対象_16_中重度者ケア体制加算 As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目13, "ケア：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目13 = "ケア：" & value
        End Set
    End Property
    Public Property 対象_16_生活リハ後の継続減算 As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目14, "継減：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目14 = "継減：" & value
        End Set
    End Property
    Public Property 対象_16_社会参加支援加算 As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目16, "社会：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目16 = "社会：" & value
        End Set
    End Property
    Public Property 対象_16_認知症短期集中 As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目07, "認リ：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目07 = "認リ：" & value
        End Set
    End Property
    Public Property 対象_16_療法士体制強化() As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目08, "療法：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目08 = "療法：" & value
        End Set
    End Property
    Public Property 対象_16_重度療養管理加算() As String
        Get
            If Intサービス種類 = 16 Then
                ' Besides the kind check, the label must be present. Otherwise slot 11 text
                ' written under another label reads as "" instead of leaking through.
                If InStr(対象_個別項目11, "重度：") > 0 Then Return Replace(対象_個別項目11, "重度：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目11 = "重度：" & value
        End Set
    End Property
    Public Property 対象_16_重度療養加算_摘要_利用者の状態() As String
        Get
            If Intサービス種類 = 16 Then
                ' Same label-present check for slot 12.
                If InStr(対象_個別項目12, "状態：") > 0 Then Return Replace(対象_個別項目12, "状態：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目12 = "状態：" & value
        End Set
    End Property

    '個別項目17
    Public Property 対象_16_リハ提供体制加算() As String
        Get
            If Intサービス種類 = 16 Then Return Replace(対象_個別項目17, "提体：", "")
            Return ""
        End Get
        Set(value As String)
            If Intサービス種類 = 16 Then 対象_個別項目17 = "提体：" & value
        End Set
    End Property

    Public Property 対象_17_貸与品の種類() As String
        Get
            ' The 17 accessors below have no kind check and read or write slots 01 to 07 for any
            ' record.
            Return Replace(対象_個別項目01, "種類：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "種類：" & value
        End Set
    End Property
    Public Property 対象_17_商品コード() As String
        Get
            Return Replace(対象_個別項目02, "商品：", "")
        End Get
        Set(value As String)
            対象_個別項目02 = "商品：" & value
        End Set
    End Property
    Public Property 対象_17_貸与品の価格() As Integer
        Get
            ' The label is stripped and the rest parsed; "価格：1200" reads as 1200.
            Dim s As String = Replace(対象_個別項目03, "価格：", "")
            If fc.s文字関係.Is数値(s, True, True) Then
                Return fc.ToInt(s, False)
            End If
            ' Non-numeric text, including an empty slot, reads as Integer.MinValue.
            Return Integer.MinValue
        End Get
        Set(value As Integer)
            対象_個別項目03 = ""
            ' The slot is cleared first and rewritten only when mAdo.isNullInt rejects the value.
            ' A null-int value therefore leaves the slot empty, and it reads back as
            ' Integer.MinValue.
            Dim s = "価格：" : If Not mAdo.isNullInt(value) Then 対象_個別項目03 = s & value
        End Set
    End Property
    Public Property 対象_17_連番() As Integer
        Get
            ' Same parse and clear-then-write pattern as the price, using slot 04 and the 連番
            ' label.
            Dim s As String = Replace(対象_個別項目04, "連番：", "")
            If fc.s文字関係.Is数値(s, True, True) Then
                Return fc.ToInt(s, False)
            End If
            Return Integer.MinValue
        End Get
        Set(value As Integer)
            対象_個別項目04 = ""
            Dim s = "連番：" : If Not mAdo.isNullInt(value) Then 対象_個別項目04 = s & value
        End Set
    End Property
    Public Property 課金_17_運搬費() As Integer
        Get
            ' Same pattern again, using slot 05 and the 運搬 label.
            Dim s As String = Replace(対象_個別項目05, "運搬：", "")
            If fc.s文字関係.Is数値(s, True, True) Then
                Return fc.ToInt(s, False)
            End If
            Return Integer.MinValue
        End Get
        Set(value As Integer)
            対象_個別項目05 = ""
            Dim s = "運搬：" : If Not mAdo.isNullInt(value) Then 対象_個別項目05 = s & value
        End Set
    End Property
    Public Property 対象_17_登録コード() As String
        Get
            ' The stripped code is the key that 対象_17_商品名 passes to the cache lookup.
            Return Replace(対象_個別項目06, "登録：", "")
        End Get
        Set(value As String)
            対象_個別項目06 = "登録：" & value
        End Set
    End Property
    Public Property 対象_17_商品名() As String
        Get
            ' Records that aren't Is福祉用具 read "" without touching the cache.
            If Not Is福祉用具 Then Return ""
            ' The name comes from mCashManager by registration code, not from 対象_個別項目07, so the
            ' text the setter stores is not what this getter returns.
            Dim obj As cデータ_登録_用具貸与 = mCashManager.Get用具貸与情報(対象_17_登録コード)
            Return obj.商品名
        End Get
        Set(value As String)
            対象_個別項目07 = "品名：" & fc.s文字関係.Mid_半角文字数指定(value, 44, False)
        End Set
    End Property

End Class
