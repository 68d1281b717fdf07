' Holds one detail record of a transmission file as public numbered fields, fills them from a list
' of strings, and validates them into a list of error messages. Set項目とエラーチェック copies each list
' entry into the matching 項番 field by reflection, sets the form type and the preventive flag, and
' then calls エラーチェック, which clears and rebuilds mエラー情報. The checks rely on two private
' classifiers, is単位数が０のケース and is日数単位のサービス. From the service type and item code, these decide
' whether an item's units must be zero and whether its count is limited by the day cap. Callers
' read the results one at a time through エラー情報, which returns an empty string past the end.
Imports FCLib

Public Class c伝送データ_02_明細情報
    ''' <summary>
    ''' Public fields named 項番 plus a two-digit number are filled by Set項目とエラーチェック from list index
    ''' number plus one, so renaming one or changing its number changes which value it receives.
    ''' </summary>
    Public 項番01_交換情報識別番号 As String
    ''' <summary>
    ''' The default "02" is overwritten whenever Set項目とエラーチェック fills the fields from a list.
    ''' </summary>
    Public 項番02_レコード種別コード As String = "02"
    Public 項番03_サービス提供年月 As Integer
    Public 項番04_事業所番号 As String
    Public 項番05_保険者番号 As String
    Public 項番06_被保険者番号 As String
    Public 項番07_サービス種類コード As String
    Public 項番08_サービス項目コード As String
    Public 項番09_単位数 As Integer
    Public 項番10_日数または回数 As Integer
    Public 項番11_公費1_日数または回数 As Integer
    Public 項番12_公費2_日数または回数 As Integer
    Public 項番13_公費3_日数または回数 As Integer
    Public 項番14_サービス単位数 As Integer
    Public 項番15_公費1_サービス単位数 As Integer
    Public 項番16_公費2_サービス単位数 As Integer
    Public 項番17_公費3_サービス単位数 As Integer
    Public 項番18_摘要 As String

    ''' <summary>
    ''' Replaced with a new list on every エラーチェック call, so messages from an earlier run never
    ''' accumulate.
    ''' </summary>
    Private mエラー情報 As List(Of String) = New List(Of String)
    ''' <summary>
    ''' An index below zero, or at or past Count, yields "" instead of throwing, so a caller can
    ''' loop until it gets an empty result.
    ''' </summary>
    Public Function エラー情報(Index As Integer) As String
        If 0 <= Index AndAlso Index < mエラー情報.Count Then
            Return mエラー情報(Index)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Set to True in Set項目とエラーチェック when the 項番01 value is "7132"; when True, the type checks
    ''' reject the codes listed under their preventive branches.
    ''' </summary>
    Private mIs予防 As Boolean
    ''' <summary>
    ''' Gates the 多床室適用理由 checks on 摘要; those checks run only when it is True.
    ''' </summary>
    Private mIs親の行 As Boolean
    ''' <summary>
    ''' Validates the current field values; the argument is the day limit that 項番10 is compared
    ''' against for day-based services.
    ''' </summary>
    Public Sub エラーチェック(i基本情報_サービス提供可能上限日数 As Integer)
        mエラー情報 = New List(Of String)
        ' The prefix grows in steps, first with the service month and later with the user name, so
        ' earlier messages carry less context than later ones.
        Dim 前置き As String = "【明細情報】"

        ' A zero month is reported and replaced by a blank placeholder; otherwise the yyyymm
        ' integer becomes a first-of-month date rendered as a Japanese era year-month.
        If 0 = 項番03_サービス提供年月 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス提供年月が未設定")
            前置き = 前置き & "　　  年  月分 "
        Else
            前置き = 前置き & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(Me.項番03_サービス提供年月), False) & "分 "
        End If

        ' The insurer number must be exactly 8 characters and the insured number exactly 10; both
        ' are checked before the name lookup, which takes them as its arguments.
        If "" = 項番05_保険者番号 OrElse Len(項番05_保険者番号) <> 8 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("Q7") & " 番号：" & 項番05_保険者番号)
        End If

        If "" = 項番06_被保険者番号 OrElse Len(項番06_被保険者番号) <> 10 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BR") & " 番号：" & 項番06_被保険者番号)
        End If

        前置き &= cV4_データ_様式_共通.Get利用者氏名_被保険者番号Dicから(項番05_保険者番号, 項番06_被保険者番号)

        ' From here on, every message includes the name found from the insurer and insured
        ' numbers.
        If "" = 項番01_交換情報識別番号 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF"))
        End If

        If "" = 項番04_事業所番号 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("D0") & "事業所番号(項番04)未定義エラー")
        End If

        ' iInt is the service type code as an integer and drives every type-specific check below.
        Dim iInt As Integer = fc.ToInt(項番07_サービス種類コード, False)
        ' Each form type accepts a fixed set of service types, and mIs予防 picks which subset is
        ' wrong. Example: 61 with mIs予防 False matches the inner 61 To 67 case and is reported as a
        ' preventive type on a care-benefit form; 20 falls to Case Else as an invalid type.
        If m伝送様式_タイプ = en.伝送様式_タイプ._居宅介護サービス計画情報 Then
            Select Case iInt
                Case 11 To 17, 31, 34, 61 To 67, 71 To 75
                    If mIs予防 Then
                        Select Case iInt
                            Case 11 To 17, 31, 71, 72, 73
                                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iInt)
                        End Select
                    Else
                        Select Case iInt
                            Case 61 To 67, 34, 74, 75
                                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iInt)
                        End Select
                    End If
                Case Else
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iInt)
            End Select
        ElseIf m伝送様式_タイプ = en.伝送様式_タイプ._福祉用具貸与計画情報 Then
            ' Only 21 and 24 are accepted here: 21 is rejected when mIs予防 is True, 24 when it is
            ' False, and any other code is invalid.
            If 21 = iInt OrElse 24 = iInt Then
                If mIs予防 Then
                    If 21 = iInt Then
                        mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iInt)

                    End If
                Else
                    If 24 = iInt Then
                        mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iInt)
                    End If
                End If
            Else
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iInt)
            End If


        ElseIf m伝送様式_タイプ = en.伝送様式_タイプ._訪問看護計画書及び訪問看護報告書 Then
            ' Same pattern, with 22 rejected on preventive records and 25 rejected on the others.
            If 22 = iInt OrElse 25 = iInt Then
                If mIs予防 Then
                    If 22 = iInt Then
                        mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iInt)

                    End If
                Else
                    If 25 = iInt Then
                        mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iInt)
                    End If
                End If
            Else
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iInt)
            End If

        ElseIf m伝送様式_タイプ = en.伝送様式_タイプ._通所介護リハビリテーション_居宅療養指導 Then
            ' Accepts 32, 33, 35 and 37 to 39; 32, 33 and 38 are rejected when mIs予防 is True, and
            ' 35, 37 and 39 when it is False.
            Select Case iInt
                Case 32, 33, 35, 37 To 39
                    If mIs予防 Then
                        Select Case iInt
                            Case 32, 33, 38, 27, 28
                                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護予防様式に介護給付サービス種類）：" & iInt)
                        End Select
                    Else
                        Select Case iInt
                            Case 37, 35, 39
                                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類（介護給付様式に介護予防サービス種類）：" & iInt)
                        End Select
                    End If
                Case Else
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iInt)
            End Select
        ElseIf m伝送様式_タイプ = en.伝送様式_タイプ._短期入所療養_予防 Then
            ' The empty Then branch lets 51 and 54 pass; every other code is reported.
            If 51 = iInt OrElse 54 = iInt Then
            Else
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iInt)
            End If
        ElseIf m伝送様式_タイプ = en.伝送様式_タイプ._特定施設入居者生活介護_予防 Then
            ' Only 52 passes.
            If 52 = iInt Then
            Else
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & iInt)
            End If
        End If

        If "" = 項番08_サービス項目コード Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス項目コードが未設定")
        End If


        ' Zero-unit items must carry exactly 0 units; every other item needs a positive unit
        ' count.
        If is単位数が０のケース() Then
            If 0 <> 項番09_単位数 Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 単位数が「０」でない：" & 項番07_サービス種類コード & 項番08_サービス項目コード & " " & aサービス内容)
            End If
        Else
            If 0 >= 項番09_単位数 Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 単位数が「０」")
            End If
        End If

        ' A count of zero or less is reported, and the day-cap and product checks in the Else
        ' branch are skipped.
        If 0 >= 項番10_日数または回数 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("TM"))
        Else
            If is日数単位のサービス() Then
                ' Example: with a cap of 30 days, a count of 31 is reported as FA along with both
                ' numbers.
                If i基本情報_サービス提供可能上限日数 < 項番10_日数または回数 Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("FA") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 不正な日数：" & 項番10_日数または回数 & "日 受給可能な日数：" & i基本情報_サービス提供可能上限日数 & "日")
                End If
            End If

            ' Zero-unit items and types 17 and 67 are exempt; otherwise units times count must
            ' equal 項番14, so 100 units × 4 must give 400.
            If is単位数が０のケース() Then
            ElseIf iInt = 17 OrElse iInt = 67 Then
            Else
                If (項番09_単位数 * 項番10_日数または回数) <> 項番14_サービス単位数 Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 単位数×回数＝サービス単位数でない 式：" & 項番09_単位数 & "×" & 項番10_日数または回数 & "≠" & 項番14_サービス単位数)
                End If
            End If
        End If

        ' Each public-expense count may not exceed the overall count; equal values pass.
        If (項番10_日数または回数 < 項番11_公費1_日数または回数) Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("E6") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費1日数または回数が日数または回数よりも大きい： 日数または回数=" & 項番10_日数または回数 & " 公費1日数または回数=" & 項番11_公費1_日数または回数)
        End If

        If (項番10_日数または回数 < 項番12_公費2_日数または回数) Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("E6") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費2日数または回数が日数または回数よりも大きい： 日数または回数=" & 項番10_日数または回数 & " 公費2日数または回数=" & 項番12_公費2_日数または回数)
        End If

        If (項番10_日数または回数 < 項番13_公費3_日数または回数) Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("E6") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費3日数または回数が日数または回数よりも大きい： 日数または回数=" & 項番10_日数または回数 & " 公費3日数または回数=" & 項番13_公費3_日数または回数)
        End If

        ' Math.Max clamps a negative total to 0, so with a total of −5 any positive public-expense
        ' unit count is reported.
        If Math.Max(0, 項番14_サービス単位数) < 項番15_公費1_サービス単位数 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費1対象単位数がサービス単位数よりも大きい： サービス単位数=" & 項番14_サービス単位数 & " 公費1単位数=" & 項番15_公費1_サービス単位数)
        End If

        If Math.Max(0, 項番14_サービス単位数) < 項番16_公費2_サービス単位数 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費2対象単位数がサービス単位数よりも大きい： サービス単位数=" & 項番14_サービス単位数 & " 公費1単位数=" & 項番16_公費2_サービス単位数)
        End If

        If Math.Max(0, 項番14_サービス単位数) < 項番17_公費3_サービス単位数 Then
            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費3対象単位数がサービス単位数よりも大きい： サービス単位数=" & 項番14_サービス単位数 & " 公費1単位数=" & 項番17_公費3_サービス単位数)
        End If

        ' Per-fund products are checked only for items that are not zero-unit, not type 17 or 67,
        ' and not item code 8000, 8100 or 8110. Example: 200 units with a fund-1 count of 2
        ' requires fund-1 units of 400.
        If is単位数が０のケース() OrElse 17 = iInt OrElse 67 = iInt Then
        ElseIf is特地加算や中山間加算(項番08_サービス項目コード) Then
        Else
            If 項番15_公費1_サービス単位数 <> (項番11_公費1_日数または回数 * 項番09_単位数) Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費1において単位数×回数＝サービス単位数でない 式：" & 項番09_単位数 & "×" & 項番11_公費1_日数または回数 & "≠" & 項番15_公費1_サービス単位数)
            End If
            If 項番16_公費2_サービス単位数 <> (項番12_公費2_日数または回数 * 項番09_単位数) Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費2において単位数×回数＝サービス単位数でない 式：" & 項番09_単位数 & "×" & 項番12_公費2_日数または回数 & "≠" & 項番16_公費2_サービス単位数)
            End If

            If 項番17_公費3_サービス単位数 <> (項番13_公費3_日数または回数 * 項番09_単位数) Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 公費3において単位数×回数＝サービス単位数でない 式：" & 項番09_単位数 & "×" & 項番13_公費3_日数または回数 & "≠" & 項番17_公費3_サービス単位数)
            End If
        End If

        ' With no 摘要, services that require one are reported; the first matching branch wins, so
        ' this chain adds at most one message.
        If "" = 項番18_摘要 Then
            If iInt = 17 OrElse iInt = 67 Then
                ' For 17 and 67, item codes above 8000 need a start date and the others a product
                ' code; "8000" itself is not above 8000 and gets the product-code message.
                If 8000 < fc.ToInt(項番08_サービス項目コード, False) Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 福祉用具貸与の特地加算の開始日付が未設定")
                Else
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 福祉用具貸与の商品コードが未設定")
                End If
            ElseIf 13 = iInt AndAlso "7000" = 項番08_サービス項目コード Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 訪問看護のターミナルケア加算の死亡日が未設定")
            ElseIf 14 = iInt AndAlso 5000 < fc.ToInt(項番08_サービス項目コード, False) Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 訪問リハビリの短期集中リハビリ加算の退院日が未設定")
            ElseIf 16 = iInt AndAlso 5602 <= fc.ToInt(項番08_サービス項目コード, False) AndAlso fc.ToInt(項番08_サービス項目コード, False) <= 5604 Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 通所リハビリの短期集中リハビリ加算の退院日が未設定")
            ElseIf 31 = iInt OrElse 34 = iInt Then
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 居宅療養管理指導の訪問日が未設定")
            ElseIf mIs親の行 AndAlso (21 = iInt OrElse 24 = iInt OrElse 22 = iInt OrElse 25 = iInt OrElse 51 = iInt OrElse 52 = iInt) Then
                If Not PropIni.IsDebug請求_摘要理由エラーメッセージ抑止 Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 多床室適用理由が未設定")
                End If
            ElseIf 73 = iInt OrElse 75 = iInt Then
                ' For 73 and 75, only item codes starting with 1, 8 or 9, or exactly 6139 or 6140,
                ' require 摘要.
                If "1" = Mid(項番08_サービス項目コード, 1, 1) OrElse "8" = Mid(項番08_サービス項目コード, 1, 1) OrElse "9" = Mid(項番08_サービス項目コード, 1, 1) OrElse "6139" = 項番08_サービス項目コード OrElse "6140" = 項番08_サービス項目コード Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 小規模多機能居宅介護の摘要が未設定")
                End If

            End If
        Else
            '摘要あり

            '商品コードのエラーチェック
            If 20 < Len(Me.項番18_摘要) Then
                ' A 摘要 longer than 20 characters is reported whatever the service type.
                mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B7") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 摘要：" & 項番18_摘要)
            End If
            If 17 = iInt OrElse 67 = iInt Then
                ' For 17 and 67 the 摘要 holds a product code, and it is reported when its Len and
                ' LenB results differ.
                If Len(Me.項番18_摘要) <> fc.s文字関係.LenB(Me.項番18_摘要) Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BG") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 商品コード：" & 項番18_摘要)
                End If
            ElseIf mIs親の行 Then
                Select Case iInt
                    Case 21, 24, 22, 25
                        ' On a parent row for 21, 22, 24 or 25, the reason "2" is rejected.
                        If "2" = 項番18_摘要 Then
                            mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 多床室適用理由の誤り＜ショートステイで、2.制度改正前の入所による経過措置 項目は、なし＞")
                        End If
                End Select
            End If
        End If
        ' Type 11 is checked after the chain above, so it can add a second message about the same
        ' 摘要.
        If 11 = iInt Then
            Dim i As Integer = fc.ToInt(項番08_サービス項目コード, False)

            ' AndAlso binds tighter than OrElse, so this is a union of five closed ranges; item
            ' 1920 must have a 摘要, and item 1000 must not.
            If 1911 <= i AndAlso i <= 1943 OrElse 6711 <= i AndAlso i <= 6746 OrElse 2397 <= i AndAlso i <= 2450 OrElse 2859 <= i AndAlso i <= 2906 OrElse 3309 <= i AndAlso i <= 3368 Then
                If "" <> 項番18_摘要 Then
                Else
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 身体介護4時間以上の時間数が必要")
                End If
            Else
                If "" <> 項番18_摘要 Then
                    mエラー情報.Add(前置き & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QR") & " (サービスコード:" & 項番07_サービス種類コード & 項番08_サービス項目コード & ") 不要な摘要が設定　摘要：" & 項番18_摘要)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Decides from the service type and item code whether the item carries zero units, which
    ''' controls the unit checks and exemptions in エラーチェック. Any path that does not return inside the
    ''' Select reaches the final Return False.
    ''' </summary>
    Private Function is単位数が０のケース() As Boolean
        Dim iサービス種類コード As Integer = fc.ToInt(項番07_サービス種類コード, False)
        Dim iサービスコード As String = 項番08_サービス項目コード

        Select Case iサービス種類コード
            Case 17, 67
                ' Example: type 17 with item 8001 returns False; with item 1001 it returns True.
                Select Case Mid(iサービスコード, 1, 1)
                    Case "8"
                        Return False
                    Case Else
                        Return True
                End Select
            Case 71
                Select Case iサービスコード
                    Case "1111", "2111", "6136", "6102" 'なしのケース
                        Return True
                    Case Else
                        ' Other 71 items count as zero-unit only when the first character is 7 and
                        ' the third is 0, as in 7001.
                        If "7" = Mid(iサービスコード, 1, 1) AndAlso "0" = Mid(iサービスコード, 3, 1) Then
                            Return True
                        End If
                End Select
            Case 61
                Select Case Mid(iサービスコード, 1, 1)
                    Case "1", "4"
                        Return True
                    Case Else
                        Return False
                End Select
            Case 65, 66
                Select Case iサービスコード
                    ' This empty Case matches the six codes and leaves the Select to reach Return
                    ' False, the same result as 8111; every other 65/66 code is zero-unit.
                    Case "1112", "1122", "8002", "8012", "9002", "9012"
                    Case "8111" '介護予防特定施設入居者生活介護（１）イ 要支援度１
                        Return False
                    Case Else
                        Return True
                End Select
            Case 73, 75
                ' Example: 73 with 1131 has 1 as its fourth character and returns True, while 1121
                ' falls through to False.
                Select Case Mid(iサービスコード, 1, 1)
                    'ここで、小規模多機能型居宅介護と認知症対応型共同生活介護のケースに分ける
                    Case "1", "8", "9"
                        Select Case Mid(iサービスコード, 4, 1)
                            Case "1", "3" '小規模多機能型居宅介護
                                Return True
                        End Select
                    ' Empty branch: a leading 2 or 4 always ends in False.
                    Case "2", "4"
                    Case Else
                        ' 6300 is tested before the general leading-6 rule so that it stays False.
                        If "6300" = iサービスコード Then
                            Return False
                        ElseIf "6" = Mid(iサービスコード, 1, 1) Then
                            Return True
                        ElseIf "7" = Mid(iサービスコード, 1, 1) AndAlso "0" = Mid(iサービスコード, 3, 1) Then
                            Return True
                        End If
                End Select
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Decides whether 項番10 counts days, which turns on the day-cap comparison in エラーチェック. It
    ''' mirrors is単位数が０のケース but matches different digit patterns, and it defaults to False.
    ''' </summary>
    Private Function is日数単位のサービス() As Boolean
        Dim iサービス種類コード As Integer = fc.ToInt(項番07_サービス種類コード, False)
        Dim iサービスコード As String = 項番08_サービス項目コード

        Select Case iサービス種類コード
            Case 17, 67
                Return True
            Case 61
                Select Case Mid(iサービスコード, 1, 1)
                    Case "2"
                        Return True
                End Select
            Case 65, 66
                Select Case iサービスコード
                    ' These six 65/66 codes are exactly the ones that is単位数が０のケース leaves as
                    ' non-zero.
                    Case "1112", "1122", "8002", "8012", "9002", "9012"
                        Return True
                End Select
            Case 71
                ' Example: 7011 qualifies (first character 7, third 1), while 7001 does not and is
                ' zero-unit in is単位数が０のケース instead.
                If ("2112" = iサービスコード) OrElse ("7" = Mid(iサービスコード, 1, 1) AndAlso "1" = Mid(iサービスコード, 3, 1)) Then
                    Return True
                End If
            Case 73, 75
                Select Case Mid(iサービスコード, 1, 1)
                    'ここで、小規模多機能型居宅介護と認知症対応型共同生活介護のケースに分ける
                    Case "1", "8", "9"
                        Select Case Mid(iサービスコード, 4, 1)
                            ' Unlike the zero-unit test, a leading 2 or 4 reaches Case Else here,
                            ' where only 6300 or the 7-then-1 pattern returns True.
                            Case "2", "4" '認知症対応型共同生活介護
                                Return True
                        End Select
                    Case Else
                        If "6300" = iサービスコード Then
                            Return True
                        ElseIf "7" = Mid(iサービスコード, 1, 1) AndAlso "1" = Mid(iサービスコード, 3, 1) Then
                            Return True
                        End If
                End Select
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Item codes exempt from the per-fund unit products in エラーチェック.
    ''' </summary>
    Private Function is特地加算や中山間加算(iCode As String) As Boolean
        Select Case iCode
            Case "8000", "8100", "8110"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Parameterless constructor that MyPublicFieldList uses to get an instance for reading the
    ''' type's fields.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Starts as an empty array with UBound −1, which MyPublicFieldList treats as not yet loaded.
    ''' </summary>
    Private Shared mPublicFieldList(-1) As System.Reflection.FieldInfo
    Public Shared ReadOnly Property MyPublicFieldList As System.Reflection.FieldInfo()
        Get
            ' Loaded by reflection on first access and reused after that; Set項目とエラーチェック filters
            ' the returned fields by name, so only 項番 fields are filled.
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = New c伝送データ_02_明細情報().GetType().GetFields()
            Return mPublicFieldList
        End Get
    End Property

    ''' <summary>
    ''' The form type that エラーチェック uses to pick its service-type rules; it is assigned before the
    ''' check runs.
    ''' </summary>
    Private m伝送様式_タイプ As en.伝送様式_タイプ
    Private aサービス内容 As String
    ''' <summary>
    ''' Item n is read from list index n + 1, so the list must reach index 19 for 項番18; the day
    ''' limit is passed straight to エラーチェック.
    ''' </summary>
    Public Sub Set項目とエラーチェック(i出力データList As List(Of String), i基本情報_サービス提供可能上限日数 As Integer)
        With i出力データList
            For Each fi As System.Reflection.FieldInfo In MyPublicFieldList
                With fi
                    If InStr(.Name, "項番") = 0 Then Continue For
                    ' Mid(name, 3, 2) takes the two digits after 項番, so 項番05_保険者番号 gives 5 and
                    ' reads index 6.
                    Dim iStr As String = i出力データList(1 + fc.ToInt(Mid(.Name, 3, 2), False))
                    ' Conversion follows the field's declared type. Int32 goes through fc.ToInt;
                    ' DateTime first turns an 8-digit yyyymmdd into yyyy/mm/dd and falls back to
                    ' Date.MinValue when it cannot be parsed; anything else is stored as the raw
                    ' string.
                    If "Int32" = .FieldType.Name Then
                        fi.SetValue(Me, fc.ToInt(iStr, True))
                    ElseIf "DateTime" = .FieldType.Name Then
                        If IsNumeric(iStr) AndAlso 8 = Len(iStr) Then iStr = Mid(iStr, 1, 4) & "/" & Mid(iStr, 5, 2) & "/" & Mid(iStr, Len(iStr) - 1, 2)
                        If DateJpModule.IsDate(iStr) Then
                            fi.SetValue(Me, DateJp.CDate(iStr))
                        Else
                            fi.SetValue(Me, Date.MinValue)
                        End If
                    Else
                        fi.SetValue(Me, iStr)
                    End If
                End With
            Next

            ' Set before エラーチェック because the type checks branch on it.
            m伝送様式_タイプ = en.伝送様式_タイプ._居宅介護サービス計画情報

            ' Index 2 holds 項番01; the value "7132" marks the record as preventive for the checks
            ' that follow.
            If "7132" = i出力データList(2) Then
                mIs予防 = True
            End If

            エラーチェック(i基本情報_サービス提供可能上限日数)
        End With
    End Sub
End Class
