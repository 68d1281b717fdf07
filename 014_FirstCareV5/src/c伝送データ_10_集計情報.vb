' Holds one record-type "10" summary record of a care-claim transmission, fills its numbered
' public fields from a list of strings by reflection, then checks them and keeps the error
' messages. Set項目とエラーチェック is the entry point: it loads every 項番 field, stores the service start
' and stop dates and the service-kind table, sets the form type and the 予防 flag, and then runs
' エラーチェック. エラーチェック rebuilds the message list from scratch, and エラー情報 reads it back by index. The
' field metadata used for loading is cached in a shared array on first use.
Option Strict Off
Imports System.Reflection
Imports FCLib
Imports FCLib.en
Public Class c伝送データ_10_集計情報
#Region "プロパティ"
    Public 項番01_交換情報識別番号 As String
    ''' <summary>
    ''' Defaults to "10", but Set項目とエラーチェック overwrites it like every other 項番 field.
    ''' </summary>
    Public 項番02_レコード種別コード As String = "10"
    Public 項番03_サービス提供年月 As Int32
    Public 項番04_事業所番号 As String
    Public 項番05_保険者番号 As String
    Public 項番06_被保険者番号 As String
    Public 項番07_サービス種類コード As String
    Public 項番08_サービス実日数 As Int32
    Public 項番09_計画単位数 As Int32
    Public 項番10_限度額管理対象単位数 As Int32
    Public 項番11_限度額管理対象外単位数 As Int32
    ''' <summary>
    ''' The "00" defaults here and the "" defaults below only last until Set項目とエラーチェック assigns the
    ''' raw string from the list.
    ''' </summary>
    Public 項番12_短期入所計画日数 As String = "00"
    Public 項番13_短期入所実日数 As String = "00"
    Public 項番14_保険_単位数合計 As Int32
    Public 項番15_保険_単位数単価 As Int32
    Public 項番16_保険_請求額 As Int32
    Public 項番17_保険_利用者負担額 As Int32
    Public 項番18_公費1_単位数合計 As Int32
    Public 項番19_公費1_請求額 As Int32
    Public 項番20_公費1_本人負担額 As Int32
    Public 項番21_公費2_単位数合計 As Int32
    Public 項番22_公費2_請求額 As Int32
    Public 項番23_公費2_本人負担額 As Int32
    Public 項番24_公費3_単位数合計 As Int32
    Public 項番25_公費3_請求額 As Int32
    Public 項番26_公費3_本人負担額 As Int32
    Public 項番27_保険分出来高医療費単位数合計 As String = ""
    Public 項番28_保険分出来高医療費請求額 As String = ""
    Public 項番29_保険分出来高医療費利用者負担額 As String = ""
    Public 項番30_公費1分出来高医療費単位数合計 As String = ""
    Public 項番31_公費1分出来高医療費請求額 As String = ""
    Public 項番32_公費1分出来高医療費本人負担額 As String = ""
    Public 項番33_公費2分出来高医療費単位数合計 As String = ""
    Public 項番34_公費2分出来高医療費請求額 As String = ""
    Public 項番35_公費2分出来高医療費本人負担額 As String = ""
    Public 項番36_公費3分出来高医療費単位数合計 As String = ""
    Public 項番37_公費3分出来高医療費請求額 As String = ""
    Public 項番38_公費3分出来高医療費本人負担額 As String = ""
#End Region
    ''' <summary>
    ''' Replaced by a new list on each エラーチェック call, so messages from an earlier check are dropped.
    ''' </summary>
    Private mエラー情報 As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Returns "" for any index outside the list; real messages are never empty because each starts
    ''' with the 【集計情報】 label.
    ''' </summary>
    Public Function エラー情報(Index As Int32) As String
        If 0 <= Index AndAlso Index < mエラー情報.Count Then Return mエラー情報(Index)
        Return ""
    End Function

    ''' <summary>
    ''' Private and assigned only in Set項目とエラーチェック; it selects which service-kind and unit rules
    ''' エラーチェック applies.
    ''' </summary>
    Private m伝送様式_タイプ As FCLib.en.伝送様式_タイプ
    Private mIs予防 As Boolean

    ''' <summary>
    ''' Replaced by the caller's table in Set項目とエラーチェック; エラーチェック adds an error when its lookup for
    ''' the service-kind code returns True.
    ''' </summary>
    Private mIsサービス種類List As _SS(Of Boolean) = New _SS(Of Boolean)(True)
    ''' <summary>
    ''' Used to clip the provided month to the service period when the day count is checked.
    ''' </summary>
    Private aサービス開始年月日 As Date
    Private aサービス中止年月日 As Date
    Public Sub エラーチェック()
        mエラー情報 = New List(Of String)

        ' The label grows as checking goes on: insurer and insured number errors carry only the
        ' month, while later messages also carry the name looked up from those two numbers.
        Dim S各行 As String = "【集計情報】"

        If 0 = 項番03_サービス提供年月 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス提供年月が未設定")
            S各行 &= "　　  年  月分 "
        Else
            S各行 &= FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(項番03_サービス提供年月)) & "分 "
        End If

        ' Len counts characters, so the insurer number must be exactly 8 characters and the
        ' insured number exactly 10.
        If "" = 項番05_保険者番号 OrElse Len(項番05_保険者番号) <> 8 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("Q7") & " 番号：" & 項番05_保険者番号)
        End If
        If "" = 項番06_被保険者番号 OrElse Len(項番06_被保険者番号) <> 10 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BR") & " 番号：" & 項番06_被保険者番号)
        End If

        S各行 &= cV4_データ_様式_共通.Get利用者氏名_被保険者番号Dicから(項番05_保険者番号, 項番06_被保険者番号)

        If "" = 項番01_交換情報識別番号 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF"))
        End If
        If "" = 項番04_事業所番号 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("D0") & "事業所番号(項番04)未定義エラー")
        End If

        Dim iサービス種類Int32 As Int32
        iサービス種類Int32 = fc.ToInt(項番07_サービス種類コード)
        ' Each form type has its own accepted service kinds; an unlisted kind gives a plain
        ' "不正なサービス種類" error. Within the accepted set, the 予防 flag rejects the kinds of the
        ' opposite side. For example, with 予防 set, 13 is rejected and 74 passes; without it, 63 is
        ' rejected.
        If 伝送様式_タイプ.介護給付費等請求書 = m伝送様式_タイプ Then
            If (11 <= iサービス種類Int32 AndAlso iサービス種類Int32 <= 17) OrElse iサービス種類Int32 = 31 OrElse
                   iサービス種類Int32 = 34 OrElse (61 <= iサービス種類Int32 AndAlso iサービス種類Int32 <= 67) OrElse
                   (71 <= iサービス種類Int32 AndAlso iサービス種類Int32 <= 75) Then
                If mIs予防 Then
                    If (11 <= iサービス種類Int32 AndAlso iサービス種類Int32 <= 17) OrElse iサービス種類Int32 = 31 OrElse
                           iサービス種類Int32 = 71 OrElse iサービス種類Int32 = 72 OrElse iサービス種類Int32 = 73 OrElse
                           iサービス種類Int32 = 38 OrElse iサービス種類Int32 = 27 OrElse iサービス種類Int32 = 28 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iサービス種類Int32)
                    End If
                Else
                    If (61 <= iサービス種類Int32 AndAlso iサービス種類Int32 <= 67) OrElse iサービス種類Int32 = 34 OrElse
                           iサービス種類Int32 = 74 OrElse iサービス種類Int32 = 75 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iサービス種類Int32)
                    End If
                End If
            Else
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iサービス種類Int32)
            End If
        ElseIf 伝送様式_タイプ.地域密着型介護給付費等請求書 = m伝送様式_タイプ Then
            If iサービス種類Int32 = 21 OrElse iサービス種類Int32 = 24 Then
                If mIs予防 Then
                    If iサービス種類Int32 = 21 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iサービス種類Int32)
                    End If
                Else
                    If iサービス種類Int32 = 24 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iサービス種類Int32)
                    End If
                End If
            Else
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iサービス種類Int32)
            End If
        ElseIf 伝送様式_タイプ.介護予防支援費等請求書 = m伝送様式_タイプ Then
            If iサービス種類Int32 = 22 OrElse iサービス種類Int32 = 25 Then
                If mIs予防 Then
                    If iサービス種類Int32 = 22 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iサービス種類Int32)
                    End If
                Else
                    If iサービス種類Int32 = 25 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iサービス種類Int32)
                    End If
                End If
            Else
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iサービス種類Int32)
            End If
        ElseIf 伝送様式_タイプ.介護予防訪問看護費請求書 = m伝送様式_タイプ Then
            If iサービス種類Int32 = 32 OrElse iサービス種類Int32 = 33 OrElse
               iサービス種類Int32 = 35 OrElse (37 <= iサービス種類Int32 AndAlso iサービス種類Int32 <= 39) Then
                If mIs予防 Then
                    If iサービス種類Int32 = 32 OrElse iサービス種類Int32 = 33 OrElse
                               iサービス種類Int32 = 38 OrElse iサービス種類Int32 = 27 OrElse iサービス種類Int32 = 28 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iサービス種類Int32)
                    End If
                Else
                    If iサービス種類Int32 = 37 OrElse iサービス種類Int32 = 35 OrElse iサービス種類Int32 = 39 Then
                        mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iサービス種類Int32)
                    End If
                End If
            Else
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iサービス種類Int32)
            End If
        ElseIf 伝送様式_タイプ.介護予防支援費等請求書_居宅療養管理指導 = m伝送様式_タイプ Then
            If iサービス種類Int32 = 51 OrElse iサービス種類Int32 = 54 Then
            Else
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iサービス種類Int32)
            End If
        ElseIf 伝送様式_タイプ.地域密着型介護予防支援費等請求書 = m伝送様式_タイプ Then
            If iサービス種類Int32 = 52 Then
            Else
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iサービス種類Int32)
            End If
        End If

        ' Runs for every form type after the form-specific checks, so one record can get two
        ' service-kind messages.
        If mIsサービス種類List.Item(項番07_サービス種類コード) Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（該当サービス種類の明細行が存在しない）：" & iサービス種類Int32)
        End If

        ' 様式外の処理
        If 伝送様式_タイプ.介護予防支援費等請求書_居宅療養管理指導 = m伝送様式_タイプ OrElse
                                       伝送様式_タイプ.地域密着型介護予防支援費等請求書 = m伝送様式_タイプ Then
        Else
            ' A zero day count is an error on every form that reaches this point except
            ' 介護予防訪問看護費請求書.
            If 0 = 項番08_サービス実日数 Then
                If 伝送様式_タイプ.介護予防訪問看護費請求書 <> m伝送様式_タイプ Then
                    mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("TM"))
                End If
            End If

            If 伝送様式_タイプ.介護給付費等請求書 = m伝送様式_タイプ OrElse 伝送様式_タイプ.地域密着型介護給付費等請求書 = m伝送様式_タイプ OrElse
                                              伝送様式_タイプ.介護予防支援費等請求書 = m伝送様式_タイプ Then
                Dim iエラーメッセージ As String
                Dim i実日数 As Int32
                Dim s期間開始 As Date
                Dim d期間開始 As Date
                Dim d期間終了 As Date
                Dim s期間終了 As Date

                ' The s/d prefixes cross over: d期間開始 is the month start raised to the service
                ' start, d期間終了 is the month end, and s期間終了 is the month end lowered to the stop
                ' date when that date is not null.
                s期間開始 = fc.d日付関係.西暦YM_Int2Date月初(項番03_サービス提供年月)
                d期間開始 = s期間開始
                If d期間開始 < aサービス開始年月日 Then d期間開始 = aサービス開始年月日
                d期間終了 = fc.d日付関係.西暦YM_Int2Date月末(項番03_サービス提供年月)
                s期間終了 = d期間終了
                If Not mAdo.isNullDate(aサービス中止年月日) AndAlso aサービス中止年月日 < s期間終了 Then s期間終了 = aサービス中止年月日
                ' The span is inclusive. If 日付D_Int gives 10 for the start and 20 for the end,
                ' i実日数 is 11, and a reported 12 days adds the E2 message.
                i実日数 = fc.d日付関係.日付D_Int(s期間終了) - fc.d日付関係.日付D_Int(d期間開始) + 1

                If 項番08_サービス実日数 > i実日数 Then
                    iエラーメッセージ = S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("E2") &
                                        " (サービス種類:" & 項番07_サービス種類コード & ") 実日数：" & 項番08_サービス実日数 & "日 期間：" & fc.d日付関係.和暦YMD(d期間開始) & " ～ " & fc.d日付関係.和暦YMD(s期間終了) &
                                        "( " & i実日数 & " 日間)"
                    mエラー情報.Add(iエラーメッセージ)
                End If
            End If
        End If
        ' Applies to every form type; both zero and negative totals are rejected.
        If 0 >= 項番14_保険_単位数合計 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("TE") & " (サービス種類:" & 項番07_サービス種類コード & ")")
        End If

        ' 様式外の処理
        If 伝送様式_タイプ.介護予防支援費等請求書_居宅療養管理指導 = m伝送様式_タイプ OrElse
                                       伝送様式_タイプ.地域密着型介護予防支援費等請求書 = m伝送様式_タイプ Then
        ElseIf 伝送様式_タイプ.介護予防訪問看護費請求書 = m伝送様式_タイプ Then
        Else
            ' Kinds 31 and 34 must have no limit-managed and no non-managed units, yet a positive
            ' insurance total; any other combination adds the ZZ message.
            If 31 = iサービス種類Int32 OrElse 34 = iサービス種類Int32 Then
                If 0 = 項番10_限度額管理対象単位数 AndAlso 0 = 項番11_限度額管理対象外単位数 AndAlso
                    0 < 項番14_保険_単位数合計 Then
                Else
                    mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") &
                                        " (居宅療養管理指導サービスで、限度額管理対象単位数=0、限度額管理対象外単位数=0、保険単位数合計>0 でない)" &
                                        " 計画単位数=" & 項番10_限度額管理対象単位数 & " 限度額管理対象外単位数=" & 項番11_限度額管理対象外単位数 & " 保険単位数合計=" & 項番14_保険_単位数合計)
                End If
            Else
                ' Only flagged when both the plan units and the limit-managed units are zero or
                ' less.
                If 0 >= 項番09_計画単位数 AndAlso 0 >= 項番10_限度額管理対象単位数 Then
                    mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("TL") & " (サービス種類:" & 項番07_サービス種類コード & ")")
                End If
                ' The insurance total must equal the smaller of plan+non-managed and
                ' limit-managed+non-managed. With plan 900, limit-managed 1000 and non-managed 50,
                ' that is min(950, 1050), so the total must be 950.
                If 項番14_保険_単位数合計 <> Math.Min(項番09_計画単位数 + 項番11_限度額管理対象外単位数, 項番10_限度額管理対象単位数 + 項番11_限度額管理対象外単位数) Then
                    mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービス種類:" & 項番07_サービス種類コード & ") 給付単位数が、計画単位数または限度額管理対象単位数のいずれか少ないほうの単位数でない")
                End If
            End If
        End If

        If 0 >= 項番15_保険_単位数単価 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービス種類:" & 項番07_サービス種類コード & ") 単位数単価が「０」")
        End If

        ' Only public expense 1 is looked at here; the error needs all four amounts to be zero or
        ' less.
        If 0 >= 項番16_保険_請求額 AndAlso 0 >= 項番17_保険_利用者負担額 AndAlso
            0 >= 項番19_公費1_請求額 AndAlso 0 >= 項番20_公費1_本人負担額 Then
            mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービス種類:" & 項番07_サービス種類コード & ") 保険請求額・利用者負担額・公費請求額・公費本人負担額のいずれも「０」")
        End If

        ' For an insured number starting with "H", the insurance claim must be zero and the public
        ' expense 1 claim nonzero. An empty number yields "" from Mid and skips both checks.
        If "H" = Mid(項番06_被保険者番号, 1, 1) Then
            If 0 < 項番16_保険_請求額 Then
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("T5") & " (サービス種類:" & 項番07_サービス種類コード & ") 保険請求額：" & 項番16_保険_請求額)
            End If
            If 0 = 項番19_公費1_請求額 Then
                mエラー情報.Add(S各行 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("T8") & " (サービス種類:" & 項番07_サービス種類コード & ") 公費1請求額：" & 項番19_公費1_請求額)
            End If
        End If
    End Sub

#Region "Publicフィールド制御"
    ''' <summary>
    ''' Starts empty so that UBound returns -1 and the first read of MyPublicFieldList fills it.
    ''' </summary>
    Private Shared mPublicFieldList() As FieldInfo = {}        ' PublicなFieldInfo配列

    Public Shared ReadOnly Property MyPublicFieldList() As FieldInfo()
        Get
            ' GetFields returns public fields here, and the private and shared members are not
            ' among them. The loading loop finds each field's position from its name, so the order
            ' of the array does not matter.
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = New c伝送データ_10_集計情報().GetType.GetFields
            Return mPublicFieldList
        End Get
    End Property

    ''' <summary>
    ''' i出力データList must hold at least 40 entries, because 項番38 reads index 39; entries 0 and 1 are
    ''' never read by the loop.
    ''' </summary>
    Public Sub Set項目とエラーチェック(ByVal i出力データList As List(Of String), ByVal iサービス開始年月日 As Date, ByVal iサービス中止年月日 As Date,
                                       ByVal isサービス種類List As _SS(Of Boolean))
        Dim i項目NAME As String
        Dim vl As List(Of String) = i出力データList
        Dim iStr As String

        For Each p As FieldInfo In MyPublicFieldList
            i項目NAME = p.Name
            ' Only fields whose names contain 項番 are loaded; the two digits after that prefix give
            ' the list position.
            If 0 = InStr(i項目NAME, "項番") Then Continue For

            ' The two characters after 項番 become the index plus one. For example, 項番01 reads index
            ' 2 and 項番38 reads index 39.
            iStr = vl.Item(1 + fc.ToInt(Mid(i項目NAME, 3, 2)))

            ' Int32 fields are converted with fc.ToInt, and all other types other than DateTime
            ' take the raw string.
            Select Case p.FieldType.Name
                Case "Int32"
                    p.SetValue(Me, fc.ToInt(iStr, True))
                Case "DateTime"
                    ' An 8-digit numeric yyyymmdd string is rewritten as yyyy/mm/dd before IsDate;
                    ' anything that still fails to parse becomes Date.MinValue.
                    If IsNumeric(iStr) AndAlso Len(iStr) = 8 Then iStr = Mid(iStr, 1, 4) & "/" & Mid(iStr, 5, 2) & "/" & Mid(iStr, Len(iStr) - 1, 2)
                    If IsDate(iStr) Then
                        p.SetValue(Me, DateJp.CDate(iStr))
                    Else
                        p.SetValue(Me, Date.MinValue)
                    End If
                Case Else
                    p.SetValue(Me, iStr)
            End Select

        Next
        aサービス開始年月日 = iサービス開始年月日
        aサービス中止年月日 = iサービス中止年月日
        ' Always sets 介護給付費等請求書, so after this method エラーチェック follows only that form's branches.
        m伝送様式_タイプ = 伝送様式_タイプ.介護給付費等請求書
        ' Index 2 is the same slot that 項番01_交換情報識別番号 was loaded from. The flag is only ever set
        ' to True here, never cleared, so a reused instance keeps it.
        If vl.Item(2) = "7132" Then mIs予防 = True

        ' Must be set before エラーチェック runs, because the check reads this table.
        mIsサービス種類List = isサービス種類List

        エラーチェック()
    End Sub


#End Region

End Class
