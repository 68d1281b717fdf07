' Two claim records for long-term care billing transmission are loaded from a list of field
' strings and then validated: one social-welfare-corporation reduction record and one Form 1
' summary record. Each class copies list items into its public 項番 fields by reflection, working
' out the list index from the digits in each field name. It then calls its own エラーチェック, which
' rebuilds a list of error messages. Callers read those messages back one by one through エラー情報.
Imports FCLib
Imports FCLib.fc

Public Class c伝送データ_12_社会福祉法人
    Public 項番01_交換情報識別番号 As String
    ''' <summary>
    ''' This default lasts only until Set項目とエラーチェック runs, because that method overwrites every 項番
    ''' field, including this one, with list item 3.
    ''' </summary>
    Public 項番02_レコード種別コード As String = "12"
    Public 項番03_サービス提供年月 As Integer
    Public 項番04_事業所番号 As String
    Public 項番05_保険者番号 As String
    Public 項番06_被保険者番号 As String

    Public 項番07_軽減率 As Integer 'パーセント表示
    Public 項番08_サービス種類コード As String
    Public 項番09_受領すべき利用者負担の総額 As Integer
    Public 項番10_軽減額 As Integer
    Public 項番11_軽減後利用者負担額 As Integer
    Public 項番12_備考 As String


    ''' <summary>
    ''' エラーチェック replaces this list with a new one, so only messages from the latest check remain.
    ''' </summary>
    Private mエラー情報 As New List(Of String)
    ''' <summary>
    ''' An out-of-range index returns "" instead of throwing, so a caller can read messages until it
    ''' gets an empty string.
    ''' </summary>
    Public Function エラー情報(Index As Integer) As String
        Return If(0 <= Index AndAlso Index < mエラー情報.Count, mエラー情報(Index), "")
    End Function

    Private m伝送様式_タイプ As en.伝送様式_タイプ

    Public Sub エラーチェック()
        mエラー情報 = New List(Of String)
        ' The prefix grows as the check goes on: first the record label, then the year-month, then
        ' the user name. Messages added early carry a shorter prefix than later ones.
        Dim エラー行Tag = "【社会福祉法人】"

        ' A zero year-month adds an error and a blank placeholder. Otherwise the d日付関係 helpers
        ' turn the integer into a Japanese-era year-month for the prefix.
        If 0 = 項番03_サービス提供年月 Then
            mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス提供年月が未設定")
            エラー行Tag &= "　　  年  月分 "
        Else
            エラー行Tag &= d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(項番03_サービス提供年月)) & "分 "
        End If
        ' The insurer number must be exactly 8 characters and the insured number exactly 10, so an
        ' empty string and a wrong length give the same message.
        If "" = 項番05_保険者番号 OrElse 8 <> Len(項番05_保険者番号) Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("Q7") & " 番号：" & 項番05_保険者番号)
        If "" = 項番06_被保険者番号 OrElse 10 <> Len(項番06_被保険者番号) Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BR") & " 番号：" & 項番06_被保険者番号)
        エラー行Tag &= cV4_データ_様式_共通.Get利用者氏名_被保険者番号Dicから(項番05_保険者番号, 項番06_被保険者番号)

        If "" = 項番01_交換情報識別番号 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF"))

        If "" = 項番04_事業所番号 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("D0") & "事業所番号(項番04)未定義エラー")

        ' A code that does not convert leaves 0 and is reported. For example, "15" gives 15 and
        ' passes this step.
        Dim サービス種類 = ToInt(項番08_サービス種類コード)
        If サービス種類 = 0 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & サービス種類)
        ' The service-type whitelist applies only to the 居界 type, which Set項目とエラーチェック sets. The 予防
        ' flag picks which of the two five-code lists is used.
        If m伝送様式_タイプ = en.伝送様式_タイプ.居界 Then
            If mIs予防 Then
                If Not (サービス種類 = 61 OrElse サービス種類 = 65 OrElse サービス種類 = 67 OrElse サービス種類 = 74 OrElse サービス種類 = 75) Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " サービス種類コードエラー 介護予防でない：" & サービス種類)
            Else
                If Not (サービス種類 = 11 OrElse サービス種類 = 15 OrElse サービス種類 = 71 OrElse サービス種類 = 72 OrElse サービス種類 = 73) Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " サービス種類コードエラー 介護給付でない：" & サービス種類)

            End If

        End If
        ' The lookup is indexed by the raw code string, and a True result adds this error.
        If mIsサービス種類List(項番08_サービス種類コード) Then
            mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（該当サービス種類の明細行が存在しない）：" & サービス種類)
        End If

        ' Each amount and the rate must be greater than zero, so zero and negative values are both
        ' reported.
        If 0 >= 項番07_軽減率 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 軽減率が未設定")
        If 0 >= 項番09_受領すべき利用者負担の総額 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 受領すべき利用者負担の総額が０円")
        If 0 >= 項番10_軽減額 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 軽減額が０円")
        If 0 >= 項番11_軽減後利用者負担額 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 軽減後の利用者負担額が０円")

        ' The total must equal the reduction plus the amount after reduction. For example, 10000 =
        ' 2500 + 7500 passes, while 2500 + 7400 is reported with all three figures.
        If 項番09_受領すべき利用者負担の総額 <> 項番10_軽減額 + 項番11_軽減後利用者負担額 Then
            mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 利用者負担額が矛盾： 受領すべき額:" & 項番09_受領すべき利用者負担の総額 & "円 － 軽減額:" & 項番10_軽減額 & "円 ≠ 軽減後:" & 項番11_軽減後利用者負担額 & "円")

        End If
    End Sub
    ''' <summary>
    ''' Field 項番NN reads list item NN+1. For example, "項番08_サービス種類コード" takes Mid(name,3,2) = "08"
    ''' and reads item 9. Because the index comes from the name, the order that GetFields returns
    ''' does not matter.
    ''' </summary>
    Public Sub Set項目とエラーチェック(i出力データList As List(Of String), isサービス種類List As _SS(Of Boolean))

        With i出力データList
            Dim 項目名 As String

            For Each FI In MyPublicFieldList

                If 0 = InStr(FI.Name, "項番") Then Continue For
                項目名 = .Item(1 + ToInt(Mid(FI.Name, 3, 2)))

                If "Int32" = FI.FieldType.Name Then
                    ' Int32 fields are converted with ToInt. Strings that are not numbers fall to
                    ' that helper's own handling.
                    FI.SetValue(Me, ToInt(項目名, True))
                ElseIf "DateTime" = FI.FieldType.Name Then
                    ' An 8-digit value such as yyyyMMdd is rewritten as yyyy/MM/dd before IsDate
                    ' is tried. A value that cannot be read as a date stores Date.MinValue.
                    If IsNumeric(項目名) AndAlso 8 = Len(項目名) Then 項目名 = Mid(項目名, 1, 4) & "/" & Mid(項目名, 5, 2) & "/" & Mid(項目名, Len(項目名) - 1, 2)
                    If IsDate(項目名) Then
                        FI.SetValue(Me, DateJp.CDate(項目名))
                    Else
                        FI.SetValue(Me, Date.MinValue)
                    End If
                Else
                    FI.SetValue(Me, 項目名)
                End If
            Next
            m伝送様式_タイプ = en.伝送様式_タイプ.居界

            ' Item 2 also feeds 項番01. When it is "7132", the record is treated as 予防, which
            ' switches the whitelist in エラーチェック.
            If "7132" = .Item(2) Then mIs予防 = True
            mIsサービス種類List = isサービス種類List
            エラーチェック()
        End With
    End Sub


    Public Sub New()
        MyBase.New()
    End Sub
    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList() As System.Reflection.FieldInfo()
        Get
            ' An empty array has UBound -1, so reflection runs only on first access. The shared
            ' result is then reused by every instance.
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = GetType(c伝送データ_12_社会福祉法人).GetFields()
            Return mPublicFieldList
        End Get
    End Property
    Private mIs予防 As Boolean
    ''' <summary>
    ''' This starts as a default instance and is replaced by the caller's lookup in Set項目とエラーチェック.
    ''' </summary>
    Private mIsサービス種類List As _SS(Of Boolean) = New _SS(Of Boolean)(True)
    Private a利用者氏名 As String
End Class
Public Class c伝送データ_様式第一
    Public 項番01_交換情報識別番号 As String
    Public 項番02_サービス提供年月 As Integer
    Public 項番03_事業所番号 As String
    Public 項番04_保険_公費等区分コード As String
    Public 項番05_法別番号 As String
    Public 項番06_請求情報区分コード As String
    Public 項番07_サービス費用件数 As Integer 'サービス費用_件数
    Public 項番08_サービス費用単位数 As Integer
    Public 項番09_サービス費用費用合計 As Integer
    Public 項番10_サービス費用保険請求額 As Integer
    Public 項番11_サービス費用公費請求額 As Integer
    Public 項番12_サービス費用利用者負担 As Integer
    Public 項番13_特定入所者介護サービス費等件数 As Integer
    Public 項番14_特定入所者介護サービス費等延べ日数 As Integer
    Public 項番15_特定入所者介護サービス費等費用合計 As Integer
    Public 項番16_特定入所者介護サービス費等利用者負担 As Integer
    Public 項番17_特定入所者介護サービス費等公費請求額 As Integer
    Public 項番18_特定入所者介護サービス費等保険請求額 As Integer
    Private 保険請求_サービス費用_サービス提供 As New 件数_金額情報
    Private 保険請求_サービス費用_居宅介護支援 As New 件数_金額情報
    Private 保険請求_サービス費用_合計 As New 件数_金額情報
    Private 保険請求_特定入所者等_サービス提供 As New 件数_金額情報
    Private 保険請求_特定入所者等_合計 As New 件数_金額情報
    Private 公費請求_サービス費用_12_生保_サービス提供 As New 件数_金額情報
    Private 公費請求_サービス費用_12_生保_居宅介護支援 As New 件数_金額情報
    Private 公費請求_サービス費用_10_感染症37条の2 As New 件数_金額情報
    Private 公費請求_サービス費用_11_結核35条 As New 件数_金額情報
    Private 公費請求_サービス費用_21_障自_通院医療 As New 件数_金額情報
    Private 公費請求_サービス費用_15_障自_更生医療 As New 件数_金額情報
    Private 公費請求_サービス費用_19_原爆_一般 As New 件数_金額情報
    Private 公費請求_サービス費用_51_特定疾患 As New 件数_金額情報
    Private 公費請求_サービス費用_57_障害者経過措置 As New 件数_金額情報
    Private 公費請求_サービス費用_81_被爆者助成 As New 件数_金額情報
    Private 公費請求_サービス費用_86_被爆体験者 As New 件数_金額情報
    Private 公費請求_サービス費用_87_有機ヒ素 As New 件数_金額情報
    Private 公費請求_サービス費用_88_水俣病 As New 件数_金額情報
    Private 公費請求_サービス費用_66_石綿 As New 件数_金額情報
    Private 公費請求_サービス費用_58_障害者全額免除 As New 件数_金額情報
    Private 公費請求_サービス費用_25_中国残留邦人など As New 件数_金額情報
    Private 公費請求_サービス費用_合計 As New 件数_金額情報
    Private 公費請求_特定入所者等_12_生保_サービス提供 As New 件数_金額情報
    Private 公費請求_特定入所者等_66_石綿 As New 件数_金額情報
    Private 公費請求_特定入所者等_58_障害者全額免除 As New 件数_金額情報
    Private 公費請求_特定入所者等_25_中国残留邦人など As New 件数_金額情報
    Private 公費請求_特定入所者等_合計 As New 件数_金額情報
    Private m伝送様式_タイプ As en.伝送様式_タイプ
    Private mエラー情報 As New List(Of String)
    Public Function エラー情報(Index As Integer) As String
        Return If(0 <= Index AndAlso Index < mエラー情報.Count, mエラー情報(Index), "")
    End Function


    ''' <summary>
    ''' The checks cover the year-month, ID, office number, insurance/public-expense code, law
    ''' number and billing-info code. Several checks depend on one another through the parsed 区分
    ''' value.
    ''' </summary>
    Public Sub エラーチェック()
        mエラー情報 = New List(Of String)
        Dim エラー行Tag = "【様式第一】"

        If 0 = 項番02_サービス提供年月 Then
            mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス提供年月が未設定")
            エラー行Tag &= "　　  年  月分 "
        Else
            エラー行Tag &= d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(項番02_サービス提供年月)) & "分 "
        End If

        If "" = 項番01_交換情報識別番号 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF"))
        If "" = 項番03_事業所番号 Then mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("D0") & "事業所番号(項番03)未定義エラー")

        Dim i保険_公費等区分コード = ToInt(項番04_保険_公費等区分コード)
        ' Only 1 or 2 are accepted. The empty Then branch is the passing case.
        If 1 = i保険_公費等区分コード OrElse 2 = i保険_公費等区分コード Then
        Else
            mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 保険_公費等区分コード(項番04)が不正 コード：" & 項番04_保険_公費等区分コード)
        End If

        Dim i法別番号 = ToInt(項番05_法別番号)
        ' 区分 1 requires law number 0. Any other 区分, including an invalid one, must give a law
        ' number from the fixed list. For example, 区分 2 with 12 passes, while 区分 2 with 0 is
        ' reported.
        If 1 = i保険_公費等区分コード AndAlso 0 = i法別番号 Then
        ElseIf 1 = i保険_公費等区分コード AndAlso 0 <> i法別番号 Then
            mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 保険請求で法別番号(項番05)が０でない 法別番号：" & 項番05_法別番号)

        Else
            Select Case i法別番号
                Case 10, 11, 21, 15, 19, 86, 51, 88, 87, 66, 57, 58, 81, 12, 25
                Case Else
                    mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 法別番号(項番05)が不正 法別番号：" & 項番05_法別番号)
            End Select
        End If

        Dim i請求情報区分コード = ToInt(項番06_請求情報区分コード)
        ' The billing-info code must be 1 or 2 for insurance claims. For public-expense claims it
        ' is checked only when the law number is 12; other law numbers skip this check.
        If 1 = i保険_公費等区分コード Then
            If 1 = i請求情報区分コード OrElse 2 = i請求情報区分コード Then
            Else
                mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 保険請求で請求情報区分コード(項番06)が０１でも０２でもない コード：" & 項番06_請求情報区分コード)
            End If
        ElseIf 2 = i保険_公費等区分コード Then
            If 12 = i法別番号 Then
                If 1 = i請求情報区分コード OrElse 2 = i請求情報区分コード Then
                Else
                    mエラー情報.Add(エラー行Tag & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 公費の生保請求で請求情報区分コード(項番06)が０１でも０２でもない コード：" & 項番06_請求情報区分コード)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' This loader works the same way as the social-welfare record's: field 項番NN reads item NN+1.
    ''' It sets the 積算 type and takes no service-type lookup.
    ''' </summary>
    Public Sub Set項目とエラーチェック(i出力データList As List(Of String))

        With i出力データList
            Dim 項目名 As String

            For Each FI In MyPublicFieldList

                If 0 = InStr(FI.Name, "項番") Then Continue For
                項目名 = .Item(1 + ToInt(Mid(FI.Name, 3, 2)))

                If "Int32" = FI.FieldType.Name Then
                    FI.SetValue(Me, ToInt(項目名, True))
                ElseIf "DateTime" = FI.FieldType.Name Then
                    If IsNumeric(項目名) AndAlso 8 = Len(項目名) Then 項目名 = Mid(項目名, 1, 4) & "/" & Mid(項目名, 5, 2) & "/" & Mid(項目名, Len(項目名) - 1, 2)
                    If IsDate(項目名) Then
                        FI.SetValue(Me, DateJp.CDate(項目名))
                    Else
                        FI.SetValue(Me, Date.MinValue)
                    End If
                Else
                    FI.SetValue(Me, 項目名)
                End If
            Next
            m伝送様式_タイプ = en.伝送様式_タイプ.積算

            エラーチェック()
        End With
    End Sub



    Public Sub New()
    End Sub
    ''' <summary>
    ''' Holds six counters for one claim category: count, units, total cost, insurance claim,
    ''' public-expense claim and user charge.
    ''' </summary>
    Public Class 件数_金額情報
        Public 件数 As Integer
        Public 単位数 As Integer
        Public 費用合計 As Integer
        Public 保険請求額 As Integer
        Public 公費請求額 As Integer
        Public 利用者負担 As Integer
    End Class
    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList() As System.Reflection.FieldInfo()
        Get
            ' The cached array belongs to this class alone, separate from the other record's
            ' cache.
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = GetType(c伝送データ_様式第一).GetFields()
            Return mPublicFieldList
        End Get
    End Property

End Class
