''' <summary>
''' Accumulates sales totals from a list of TMS upload records into six running Integer fields,
''' which the read-only properties expose. Each summation method skips detail records and uses the
''' record kind (レコード区分) to decide which buckets an amount goes into. The _201910 method also
''' handles tax-exclusive user amounts and kind 13 consumption-tax records. Nothing resets the
''' fields, so every call adds onto the totals from earlier calls.
''' </summary>
Public Class cTMS売上情報_CSV一覧_Row
    ''' <summary>
    ''' Example: a kind 7 record with 利用者分総額_税抜 = 1000, 社福軽減分 = 200 and no other amounts adds 1200
    ''' to 保険外分 and 総売上, adds 1000 to 利用者総額, and takes 200 from その他分.
    ''' </summary>
    Public Sub sum金額AtTMSアップロード_CSVデータ一覧_201910(ByVal iTMSデータ_CSVリスト As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ))
        For Each tmsItem As cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ In iTMSデータ_CSVリスト
            If tmsItem.is明細系レコード Then
                Continue For
            End If

            m国保連分 += tmsItem.保険請求額 + tmsItem.公費負担額
            ' Kinds 6 to 8 count the tax-exclusive user amount plus the social-welfare reduction
            ' as non-insurance sales. 利用者負担額 and 費用総額 are not used for these kinds.
            If FCLib.fc.ToInt(tmsItem.レコード区分, False) = 6 OrElse FCLib.fc.ToInt(tmsItem.レコード区分, False) = 7 OrElse FCLib.fc.ToInt(tmsItem.レコード区分, False) = 8 Then
                m保険外分 += (tmsItem.利用者分総額_税抜 + tmsItem.社福軽減分)
                m総売上 += tmsItem.利用者分総額_税抜 + tmsItem.社福軽減分

                m利用者総額 += tmsItem.利用者分総額_税抜
            Else
                ' Kind 13 adds its tax amount to all three totals. Any kind not listed (including
                ' a kind ToInt cannot read) falls to the care-insurance branch.
                If FCLib.fc.ToInt(tmsItem.レコード区分, False) = 9 Then
                    m保険外分 += tmsItem.利用者負担額
                    m総売上 += tmsItem.費用総額
                    m利用者総額 += tmsItem.利用者分総額
                ElseIf FCLib.fc.ToInt(tmsItem.レコード区分, False) = 13 Then '消費税10月レコード
                    m保険外分 += tmsItem.消費税額
                    m総売上 += tmsItem.消費税額
                    m利用者総額 += tmsItem.消費税額
                Else
                    m介護保険分 += tmsItem.利用者負担額 + tmsItem.公費本人負担額
                    m総売上 += tmsItem.費用総額
                    m利用者総額 += tmsItem.利用者分総額
                End If
            End If
            ' This line and the next run for every non-detail record, whatever its kind.
            m保険外分 += tmsItem.限度額超過分金額
            ' Reductions are subtracted, so その他分 falls whenever reductions are positive.
            mその他分 -= (tmsItem.社福軽減分 + tmsItem.制度１軽減分 + tmsItem.制度３軽減分)
        Next
    End Sub

    ''' <summary>
    ''' Unlike the _201910 method, 総売上 and 利用者総額 always take 費用総額 and 利用者分総額. Kinds 6 to 9 differ
    ''' only in putting 利用者負担額 into 保険外分 instead of 介護保険分.
    ''' </summary>
    Public Sub sum金額AtTMSアップロード_CSVデータ一覧(ByVal iTMSデータ_CSVリスト As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ))
        For Each tmsItem As cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ In iTMSデータ_CSVリスト
            If tmsItem.is明細系レコード Then
                Continue For
            End If

            m総売上 += tmsItem.費用総額
            m国保連分 += tmsItem.保険請求額 + tmsItem.公費負担額
            m利用者総額 += tmsItem.利用者分総額

            If FCLib.fc.ToInt(tmsItem.レコード区分, False) = 6 OrElse FCLib.fc.ToInt(tmsItem.レコード区分, False) = 7 OrElse FCLib.fc.ToInt(tmsItem.レコード区分, False) = 8 Then
                m保険外分 += tmsItem.利用者負担額
            ElseIf FCLib.fc.ToInt(tmsItem.レコード区分, False) = 9 Then
                m保険外分 += tmsItem.利用者負担額
            Else
                m介護保険分 += tmsItem.利用者負担額 + tmsItem.公費本人負担額
            End If
            m保険外分 += tmsItem.限度額超過分金額
            mその他分 -= (tmsItem.社福軽減分 + tmsItem.制度１軽減分 + tmsItem.制度３軽減分)
        Next
    End Sub

    ''' <summary>
    ''' Running total; only the summation methods change it.
    ''' </summary>
    Private m総売上 As Integer
    Public ReadOnly Property 総売上() As Integer
        Get
            Return m総売上
        End Get
    End Property

    Private m国保連分 As Integer
    Public ReadOnly Property 国保連分() As Integer
        Get
            Return m国保連分
        End Get
    End Property

    Private m利用者総額 As Integer
    Public ReadOnly Property 利用者総額() As Integer
        Get
            Return m利用者総額
        End Get
    End Property

    Private m介護保険分 As Integer
    Public ReadOnly Property 介護保険分() As Integer
        Get
            Return m介護保険分
        End Get
    End Property

    Private m保険外分 As Integer
    Public ReadOnly Property 保険外分() As Integer
        Get
            Return m保険外分
        End Get
    End Property

    Private mその他分 As Integer
    Public ReadOnly Property その他分() As Integer
        Get
            Return mその他分
        End Get
    End Property
End Class
