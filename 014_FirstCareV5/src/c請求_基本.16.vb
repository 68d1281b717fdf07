' Finishes the money totals of a summary row and makes copies of a c請求_基本 record. The total
' calculation multiplies unit counts by 単位数単価, divides by 100 and truncates. It then splits the
' result into an insured part and a fully self-paid part, and moves the insured part into self-pay
' when the benefit rate is zero. The three clone functions build a new instance through the
' constructor and copy fields listed in the shared mPublicFieldList, which the first clone call
' fills from mClassPool. The remaining functions turn a numeric service type into a two-digit code
' and delegate the price and name lookups.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Reflection

Partial Public Class c請求_基本


#Region "メンバ"




#Region "プロパティ"

#End Region

#End Region


    ''' <summary>
    ''' Only the element at index 0 of the per-row unit arrays is used. Example: 400 in-limit units
    ''' plus 100 out-of-scope units at price 1072 give 費用総額 = Fix(500 * 1072 / 100) = 5360.
    ''' </summary>
    Private Shared Sub calc別表_金額計算_独自定額_合計行(ByRef i別表データ As c請求_基本, ByVal is被保険者番号_H As Boolean, ByVal i給付率_被保険者証 As Double)

        Dim i合計_公費含む_区分支給限度基準内単位数 As Integer
        Dim i単位数単価 As Double
        Dim n_unit As Integer

        With i別表データ

            i合計_公費含む_区分支給限度基準内単位数 = .公費含む区分支給限度基準内単位数(0) + .公費含む区分支給限度対象外_単位数(0) + 0

            ' Fix truncates toward zero, so fractions of a yen are dropped, never rounded up.
            .費用総額 = Fix(CDbl(i合計_公費含む_区分支給限度基準内単位数) * .単位数単価 / 100)


            ' With a benefit rate of zero the insurer pays nothing. Otherwise it pays the cost
            ' less 利用者負担額_保険対象分, which must already be set before this call.
            If i給付率_被保険者証 = 0 Then
                .保険給付額 = 0
            Else
                .保険給付額 = .費用総額 - .利用者負担額_保険対象分
            End If


            i単位数単価 = .単位数単価

            ' Adds the units above the class and type limits, which count toward the user's full
            ' self-payment.
            n_unit = i合計_公費含む_区分支給限度基準内単位数 + .区分支給限度基準を超える単位数 + .種類支給限度基準を超える単位数

            ' Example: 500 units within the limit and 100 above it, at price 1000, give i総額 = 6000
            ' and 費用総額 = 5000, so full self-pay is 1000.
            Dim i総額 As Integer = Fix(n_unit * i単位数単価 / 100)
            '端数処理 四捨五入なし　切り捨てのみ
            i別表データ.利用者負担額_全額自費分 = i総額 - i別表データ.費用総額


            ' The insured portion is reassigned to the user only when the H flag is off and the
            ' benefit rate is zero.
            If is被保険者番号_H = False Then
                If i給付率_被保険者証 = 0 Then

                    'ほんとうは！さんもカウントすべきです
                    If TypeOf Run.クライアントClass Is c実績管理_一覧 Then
                        ' For the results-list client, the whole cost becomes the user's insured
                        ' share and 費用総額 is left unchanged.
                        i別表データ.利用者負担額_保険対象分 = i別表データ.費用総額

                    Else
                        Debug.Print("被保険者証交付なので、自費額に保険分を折り込む")
                        ' Continuing the example, self-pay becomes 1000 + 5000 = 6000. That figure
                        ' is also stored as the reimbursement amount and becomes the new 費用総額.
                        i別表データ.利用者負担額_全額自費分 = i別表データ.利用者負担額_全額自費分 + i別表データ.費用総額
                        '償還払いは、全額利用者負担をサービス計に仕掛ける

                        i別表データ.償還払い等での給付率0パーセントによる全額利用者負担金額 = i別表データ.利用者負担額_全額自費分
                        i別表データ.費用総額 = i別表データ.利用者負担額_全額自費分


                    End If

                End If
            End If

        End With


    End Sub

#Region "サービスコードマスタに代行するメソッド"

    ''' <summary>
    ''' Clone数値項目以外 must run first because it fills mPublicFieldList when that list is empty. This
    ''' loop then copies the Int32 and Double fields, and copies the named arrays element by element
    ''' into arrays the new instance already holds, so each target must be at least as long as its
    ''' source.
    ''' </summary>
    Public Overloads Shared Function Clone完全(ByRef orgInstance As c請求_基本) As c請求_基本


        Dim i As Integer
        Dim newInstance As c請求_基本
        newInstance = Clone数値項目以外(orgInstance)

        i = 0
        For Each mInfo As System.Reflection.FieldInfo In mPublicFieldList

            With mInfo
                If .FieldType.Name = "Int32" Then
                    .SetValue(newInstance, .GetValue(orgInstance))


                ElseIf "Double" = .FieldType.Name Then
                    .SetValue(newInstance, .GetValue(orgInstance))

                ElseIf .Name = "公費含む回数" Then

                    For i = 0 To orgInstance.公費含む回数.Length - 1
                        newInstance.公費含む回数(i) = orgInstance.公費含む回数(i)
                    Next

                ElseIf .Name = "公費含むサービス単位数_金額" Then

                    For i = 0 To orgInstance.公費含むサービス単位数_金額.Length - 1
                        newInstance.公費含むサービス単位数_金額(i) = orgInstance.公費含むサービス単位数_金額(i)
                    Next

                ElseIf .Name = "公費含む種類支給限度基準内単位数" Then

                    For i = 0 To orgInstance.公費含む種類支給限度基準内単位数.Length - 1
                        newInstance.公費含む種類支給限度基準内単位数(i) = orgInstance.公費含む種類支給限度基準内単位数(i)
                    Next

                ElseIf .Name = "公費含む区分支給限度基準内単位数" Then

                    For i = 0 To orgInstance.公費含む区分支給限度基準内単位数.Length - 1
                        newInstance.公費含む区分支給限度基準内単位数(i) = orgInstance.公費含む区分支給限度基準内単位数(i)
                    Next


                ElseIf .Name = "公費請求額" Then

                    For i = 0 To orgInstance.公費請求額.Length - 1
                        newInstance.公費請求額(i) = orgInstance.公費請求額(i)
                    Next


                ElseIf .Name = "公費含む区分支給限度対象外_単位数" Then

                    For i = 0 To orgInstance.公費含む区分支給限度対象外_単位数.Length - 1
                        newInstance.公費含む区分支給限度対象外_単位数(i) = orgInstance.公費含む区分支給限度対象外_単位数(i)
                    Next


                ElseIf .Name = "公費含む公費別請求額" Then

                    For i = 0 To orgInstance.公費含む公費別請求額.Length - 1
                        newInstance.公費含む公費別請求額(i) = orgInstance.公費含む公費別請求額(i)
                    Next

                ElseIf .Name = "公費含む利用者負担額" Then

                    For i = 0 To orgInstance.公費含む利用者負担額.Length - 1
                        newInstance.公費含む利用者負担額(i) = orgInstance.公費含む利用者負担額(i)
                    Next

                ElseIf .Name = "日付リスト" Then

                    Dim j As Integer
                    ' The service-day grid is copied as a fixed block of indexes 0 to 8 by 0 to
                    ' 31.
                    For i = 0 To 8
                        For j = 0 To 31
                            newInstance.日付リスト.サービス日(i, j) = orgInstance.日付リスト.サービス日(i, j)
                        Next
                    Next

                End If
            End With

        Next mInfo

        ' A fresh GUID gives the copy a key distinct from the original's.
        newInstance.更新キー = System.Guid.NewGuid.ToString
        '回数もコピー

        Return newInstance

    End Function

    ''' <summary>
    ''' Copies every reflected field except Int32 fields, Int32[] fields and 日付リスト. SetValue copies
    ''' references, so arrays and objects of other types end up shared with the original rather than
    ''' duplicated.
    ''' </summary>
    Public Overloads Shared Function Clone数値項目以外(ByRef orgInstance As c請求_基本) As c請求_基本

        Dim newInstance As New c請求_基本(orgInstance, orgInstance.サービスコード, "MadeByClone", en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True)

        Dim publicInfoList() As System.Reflection.FieldInfo

        ' UBound below zero means the shared list is still empty. It is filled once from
        ' mClassPool and reused by later calls.
        If UBound(mPublicFieldList) < 0 Then
            Dim t As Type = newInstance.GetType
            mPublicFieldList = mClassPool.GetClassPool(t)
        End If
        publicInfoList = mPublicFieldList

        For Each mInfo As System.Reflection.FieldInfo In publicInfoList

            With mInfo

                Select Case .FieldType.Name

                    Case "Int32", "Int32[]"

                    Case Else
                        If .Name = "日付リスト" Then

                        Else
                            .SetValue(newInstance, .GetValue(orgInstance))
                        End If


                End Select

            End With
        Next mInfo



        newInstance.更新キー = System.Guid.NewGuid.ToString
        ' When either list is missing it gets 32 slots, 0 to 31, so Array.Copy has both a source
        ' and a target. Note that this also changes the original instance.
        If newInstance.居宅療養_サポート薬局_サービス日List Is Nothing Then ReDim newInstance.居宅療養_サポート薬局_サービス日List(31)
        If orgInstance.居宅療養_サポート薬局_サービス日List Is Nothing Then ReDim orgInstance.居宅療養_サポート薬局_サービス日List(31)
        Array.Copy(orgInstance.居宅療養_サポート薬局_サービス日List, newInstance.居宅療養_サポート薬局_サービス日List, orgInstance.居宅療養_サポート薬局_サービス日List.Length)
        Return newInstance

    End Function

    ''' <summary>
    ''' Unlike Clone数値項目以外, this also copies Int32 fields, skipping only the four fields named in
    ''' the test below.
    ''' </summary>
    Public Overloads Shared Function Clone日付リスト_回数_単位数以外(ByRef orgInstance As c請求_基本) As c請求_基本

        Dim newInstance As New c請求_基本(orgInstance, orgInstance.サービスコード, "MadeByClone", en.スケジュール_算定単位.一回につき, Nothing, DateTime.MinValue, True)

        Dim publicInfoList() As System.Reflection.FieldInfo

        If UBound(mPublicFieldList) < 0 Then
            Dim t As Type = newInstance.GetType
            mPublicFieldList = mClassPool.GetClassPool(t)
        End If
        publicInfoList = mPublicFieldList

        For Each mInfo As System.Reflection.FieldInfo In publicInfoList

            With mInfo

                If .Name = "割引後単位数" OrElse _
            .Name = "公費含む回数" OrElse _
            .Name = "公費含むサービス単位数_金額" OrElse _
            .Name = "日付リスト" Then
                Else
                    .SetValue(newInstance, .GetValue(orgInstance))
                End If

            End With
        Next mInfo



        newInstance.更新キー = System.Guid.NewGuid.ToString


        ' _医療_金額 is assigned directly, apart from the reflected field loop.
        newInstance._医療_金額 = orgInstance._医療_金額

        If newInstance.居宅療養_サポート薬局_サービス日List Is Nothing Then ReDim newInstance.居宅療養_サポート薬局_サービス日List(31)
        If orgInstance.居宅療養_サポート薬局_サービス日List Is Nothing Then ReDim orgInstance.居宅療養_サポート薬局_サービス日List(31)
        Array.Copy(orgInstance.居宅療養_サポート薬局_サービス日List, newInstance.居宅療養_サポート薬局_サービス日List, orgInstance.居宅療養_サポート薬局_サービス日List.Length)
        Return newInstance

    End Function

#End Region

#Region "地域区分単価"


    ''' <summary>
    ''' 指定されたサービスコード/サービス種類の単位数単価を返す
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i地域区分"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function Get単位数単価(ByVal iサービス種類 As Integer, ByVal i地域区分 As String) As Integer
        ' Example: service type 5 becomes "05" before the string overload is called.
        Return Get単位数単価(Format(iサービス種類, "00"), i地域区分)
    End Function
    Public Overloads Shared Function Get単位数単価(ByVal iサービス種類 As String, ByVal i地域区分 As String) As Integer

        ' The region code string is converted to an integer and cast to en地域区分 before the price
        ' lookup.
        Return c地域区分_単価.f_Get地域区分_単価(iサービス種類, CType(FCLib.fc.ToInt(i地域区分, False), c地域区分_単価.en地域区分))
    End Function


#End Region

#Region "サービス種類からサービス名称"

    Public Overloads Shared Function Getサービス種類名称(ByVal iサービス種類 As Integer, Optional ByVal getサービス種類名称オプション As en.Getサービス種類名称_オプション = en.Getサービス種類名称_オプション.番号つき, Optional ByVal is印刷_複合型サービス As Boolean = False) As String
        ' Formats the type as two digits, so 7 becomes "07", and passes both options through
        ' unchanged.
        Return Getサービス種類名称(Format(iサービス種類, "00"), getサービス種類名称オプション, is印刷_複合型サービス)
    End Function

#End Region


End Class
