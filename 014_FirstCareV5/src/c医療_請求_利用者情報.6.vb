' Builds a medical billing user's statement records for the billing month and totals the amounts
' shown on that user's invoice. The calculation method first orders the user's target insurance
' cards by start day. It then builds one statement record per card, choosing the builder by
' billing year-month, and passes limits and public-expense carry-over from each record to the
' next. Each record goes into an insurer-type list and into the combined list at index 0. A second
' pass reads amount fields by reflection, fills each record's invoice fields and accumulates the
' four total properties.
Partial Public Class c医療_請求_利用者情報

    ''' <summary>
    ''' Reset to zero before the summing pass, so each run of the calculation replaces the previous
    ''' totals instead of adding to them.
    ''' </summary>
    Public Property _合計_請求金額 As Integer
    Public Property _合計_保険分 As Integer
    Public Property _合計_公費分 As Integer
    Public Property _合計_利用者負担分 As Integer

    ''' <summary>
    ''' Truncates toward zero with Fix after a floating division, e.g. 12345 and 3 give 3703.5,
    ''' returned as 3703.
    ''' </summary>
    Private Function _p利用者負担_割合分_金額(ByVal i金額 As Integer, ByVal i給付割合 As Integer) As Integer
        Dim i As Integer = Fix(i金額 * i給付割合 / 10)

        Return i
    End Function
    Public Sub Calc医療_請求計算_利用者請求書など(Optional ByVal i予定または実績 As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.元データ)

        Dim m利用者 As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)


        Dim m対象保険証 As List(Of cデータ_請求手順_利用者別) = get対象保険証(m利用者, 請求年月_月初, m利用者.GetHokensyoInf_Iryo(#12/31/2099#, False, ""))

        Dim i() As cデータ_請求手順_利用者別 = Nothing

        ' One sort key per card, aligned by index with the card list so Array.Sort can reorder
        ' both together.
        Dim ss(m対象保険証.Count - 1) As String

        For ix As Integer = 0 To m対象保険証.Count - 1

            ' A zero in-month start day means the key falls back to the day of the public-expense
            ' start date in the month, so both kinds sort on the same two-digit day.
            If 0 = m対象保険証(ix).医療_月内_保険開始日DD Then

                ss(ix) = Format(FCLib.fc.d日付関係.日付D_Int(m対象保険証(ix).医療_公費_当月開始日), "00")

            Else

                ss(ix) = Format(m対象保険証(ix).医療_月内_保険開始日DD, "00")
            End If

        Next

        i = m対象保険証.ToArray

        ' Keys are zero-padded to two digits so string order matches day order, e.g. "05" before
        ' "12"; cards with equal keys have no guaranteed relative order.
        Array.Sort(Of String, cデータ_請求手順_利用者別)(ss, i)
        m対象保険証 = New List(Of cデータ_請求手順_利用者別)(i)

        m医療保険請求データリスト_社保 = New List(Of cデータ_医療_保険請求)
        m医療保険請求データリスト_国保 = New List(Of cデータ_医療_保険請求)
        m医療保険請求データリスト_後期 = New List(Of cデータ_医療_保険請求)

        ' Only index 0 is filled here, and the summing pass walks every list in this collection.
        m一利用者の中の開始日別_医療データ_リスト(0) = New List(Of cデータ_医療_保険請求)

        Dim m前データ As cデータ_医療_保険請求 = Nothing

        For Each m請求データ As cデータ_請求手順_利用者別 In m対象保険証

            ' Cards with an error are skipped, except cards whose error is 無効 when the current tab
            ' is not 請求; those are still built.
            If m請求データ.エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then

                If Run.MajorNo <> en.タブボタン_番号.請求 AndAlso m請求データ.エラー要因 = en.請求_利用者JOB_定義.エラー_無効 Then

                Else
                    Continue For
                End If
            End If

            Dim m保険請求データ As New cデータ_医療_保険請求

            If FCLib.fc.d日付関係.西暦YM_Int(請求年月_月初) >= 202004 Then
                m保険請求データ = Make療養費明細書データ_R02(m請求データ, 請求年月_月初, i予定または実績)
            Else
                m保険請求データ = Make療養費明細書データ(m請求データ, 請求年月_月初, i予定または実績)
            End If

            If m前データ IsNot Nothing Then

                ' Each record after the first takes limit and public-expense carry-over from the
                ' record built just before it, so the sorted card order affects the results.
                m保険請求データ.m_Set限度金額_公費繰越_医療(m前データ)
            End If

            ' Type numbers other than 0, 1 and 2 put the record into no insurer-type list, but it
            ' is still added to the combined list below.
            Select Case Get保険種類No(m請求データ.医療_保険者番号)
                Case 0
                    m医療保険請求データリスト_社保.Add(m保険請求データ)
                Case 1
                    m医療保険請求データリスト_国保.Add(m保険請求データ)
                Case 2
                    m医療保険請求データリスト_後期.Add(m保険請求データ)
                Case Else

            End Select

            m一利用者の中の開始日別_医療データ_リスト(0).Add(m保険請求データ)

            m前データ = m保険請求データ
        Next

        _合計_請求金額 = 0
        _合計_保険分 = 0
        _合計_公費分 = 0
        _合計_利用者負担分 = 0

        For Each m集計用_一利用者の中の開始日別_医療データ_リスト_ As List(Of cデータ_医療_保険請求) In m一利用者の中の開始日別_医療データ_リスト

            For Each m集計用_一利用者の中の開始日別_医療データ_ As cデータ_医療_保険請求 In m集計用_一利用者の中の開始日別_医療データ_リスト_


                Dim i10割計算 As Integer = 0
                Dim i請求保険外 As Integer = 0
                Dim i利用者負担金額 As Integer = 0

                With m集計用_一利用者の中の開始日別_医療データ_

                    For Each m請求金額項目 As System.Reflection.FieldInfo In cデータ_医療_保険請求.MyPublicFields

                        ' Before the threshold month, fields whose type name contains 同一建物 are
                        ' ignored.
                        If FCLib.fc.d日付関係.西暦YM_Int(請求年月_月初) < 202004 Then
                            If InStr(m請求金額項目.FieldType.Name, "同一建物") > 0 Then
                                Continue For
                            End If
                        End If

                        ' Only Int32 fields with names longer than "_公費金額１" and fields of type
                        ' cデータ_療養費明細_計算用 pass this filter.
                        If Len("_公費金額１") < Len(m請求金額項目.Name) AndAlso "Int32" = m請求金額項目.FieldType.Name Then

                        ElseIf (m請求金額項目.FieldType.Name = "cデータ_療養費明細_計算用") Then

                        Else
                            Continue For
                        End If

                        '基本ルート１　「請求金額＝保険請求額＋公費１＋公費２＋利用者負担」

                        If 0 <> 0 Then


                        ElseIf Mid(m請求金額項目.Name, 1 + Len(m請求金額項目.Name) - Len("_合計")) = "_合計" Then
                            ' Fields ending in _合計 or _金額 add to the full-cost figure, and fields
                            ' ending in _公費金額１ or _公費金額２ add to the out-of-insurance figure.
                            i10割計算 += CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_))

                            If 0 < CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_)) Then

                                Debug.Print(m請求金額項目.Name & ":" & m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_).ToString)

                            End If
                        ElseIf Mid(m請求金額項目.Name, 1 + Len(m請求金額項目.Name) - Len("_金額")) = "_金額" Then
                            i10割計算 += CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_))

                            If 0 < CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_)) Then

                                Debug.Print(m請求金額項目.Name & ":" & m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_).ToString)

                            End If

                        ElseIf Mid(m請求金額項目.Name, 1 + Len(m請求金額項目.Name) - Len("_公費金額１")) = "_公費金額１" Then
                            i請求保険外 += CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_))

                            If 0 < CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_)) Then

                                Debug.Print(m請求金額項目.Name & ":" & m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_).ToString)

                            End If
                        ElseIf Mid(m請求金額項目.Name, 1 + Len(m請求金額項目.Name) - Len("_公費金額２")) = "_公費金額２" Then
                            i請求保険外 += CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_))

                            If 0 < CInt(m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_)) Then

                                Debug.Print(m請求金額項目.Name & ":" & m請求金額項目.GetValue(m集計用_一利用者の中の開始日別_医療データ_).ToString)

                            End If

                        End If


                    Next

                    i利用者負担金額 = .給付割合

                    ' When the insurance type mentions 公費, there is no overlapping-period public
                    ' amount and both public amounts are positive, the record's own 請求金額 replaces
                    ' the reflected sum.
                    If 0 < InStr(.保険種類, "公費") _
                            AndAlso 0 = .請求金額_重複時期有の公費 _
                            AndAlso 0 < .請求金額_公費１ _
                            AndAlso 0 < .請求金額_公費２ Then

                        i10割計算 = .請求金額

                    End If

                    Dim i保険分 As Integer = ._利用者請求用_保険のみの保険給付金額

                    i保険分 = ._利用者請求書用_保険給付分

                    Dim i利用者分 As Integer = ._利用者請求書用_利用者負担額

                    ' A positive calculated burden reduction is counted as part of the insurance
                    ' portion.
                    If 0 < ._利用者請求書用_負担額減額_計算後 Then

                        i保険分 += ._利用者請求書用_負担額減額_計算後
                    End If

                    _合計_請求金額 += i10割計算

                    _合計_保険分 += i保険分

                    ' Stores the adjustment as the adjusted value minus the raw burden, so adding
                    ' it back below puts the adjusted burden into the user total.
                    ._利用者請求書用_利用者負担額10円未満四捨五入した差分 _
                            = cデータ_医療_保険請求._p利用者負担額調整_四捨五入(._利用者請求書用_利用者負担額) _
                            - ._利用者請求書用_利用者負担額

                    _合計_利用者負担分 += (._利用者請求書用_利用者負担額10円未満四捨五入した差分 + ._利用者請求書用_利用者負担額)


                    i請求保険外 = .請求金額_重複時期有の公費

                    If 0 = i請求保険外 Then
                        i請求保険外 = .請求金額_公費１ + .請求金額_公費２
                    Else
                    End If

                    i請求保険外 = Math.Max(0, i請求保険外 - Math.Max(0, ._利用者請求書用_利用者負担額 - ._利用者請求用_保険のみの利用者負担額))

                    ' The public portion is whatever the full cost leaves after the insurance and
                    ' raw user portions, e.g. 10000 − 7000 − 1000 gives 2000.
                    i請求保険外 = i10割計算 - i保険分 - ._利用者請求書用_利用者負担額

                    _合計_公費分 += i請求保険外

                    ' These three invoice fields on the record match the amounts just added to the
                    ' totals.
                    ._利用者請求書用_請求金額 = i10割計算
                    ._利用者請求書用_保険請求金額 = i保険分
                    ._利用者請求書用_公費請求金額 = i請求保険外

                End With
            Next

        Next


    End Sub


End Class
