' Checks, before billing, that every relevant office has its area class set, and returns the first
' problem as a readable message. An empty string means nothing was found. If the caller asks, it
' first checks the office that made the care plan. For prevention or project-eligible users that
' is the support center, then the office chosen by self-or-other logic for service 43, 46 or AF.
' It then checks the provider office of each plan or actual schedule for the month. Every office
' is read from mCashManager by key.
Imports FirstCareV5
Imports FCLib

Public Class c地域区分_未設定チェック
    ''' <summary>
    ''' Stops at the first failure. The message names the office, and for schedules it also names
    ''' the service and period.
    ''' </summary>
    Public Shared Function Check事業所の地域区分(ByVal i予定または実績 As en.プランまたは実績, ByVal i請求計算情報 As c請求_利用者情報, ByVal is居宅支援事業所または包括支援事業所の地域区分もチェックする As Boolean) As String
        '事業所台帳の地域区分が未設定の場合、メッセージを返す
        '事業所台帳が紐付いているサービス事業所のDB実績を対象にチェック。
        '紐付けが正しく行われていないとエラー検出は不可能(今のところチェックしない設計)
        Dim sRet As String = ""
        Dim s書式_エラー詳細 As String
        Dim s書式_基本地域区分と出力対象名 As String

        Dim sヘッダ As String = "事業所 地域区分チェック："

        ' The user key must be set before any lookup.
        fc._Assert("" <> i請求計算情報.FK_利用者, sヘッダ & "利用者Keyが未設定")

        ' {0} takes the kind of office. The second template's {1} and {2} take the office number
        ' and name.
        s書式_エラー詳細 = "{0}が存在しません。 - 事業所Key({1})"
        s書式_基本地域区分と出力対象名 = "{0}の「地域区分」が未設定です。 " & vbCrLf & "  事業所：{1} {2}"

        Dim s_C_SAS As cCashJigyosyo
        Dim s_C_S As cCashJigyosyo

        If is居宅支援事業所または包括支援事業所の地域区分もチェックする Then
            s_C_SAS = Nothing
            ' The support center is checked only for prevention or project-eligible users, using
            ' the center recorded at month end.
            If i請求計算情報.保険証情報.Is予防 OrElse i請求計算情報.保険証情報.Is事業対象者 Then

                s_C_SAS = mCashManager.Get_サービス事業所情報_PK_Key(i請求計算情報.保険証情報.月末の包括支援センター_FK_事業所番号)
                ' An empty PK_サービス事業者 from the cache is treated as the office not existing.
                If "" = s_C_SAS.PK_サービス事業者 Then
                    Return String.Format(s書式_エラー詳細, "包括支援センター事業所", i請求計算情報.保険証情報.月末の包括支援センター_FK_事業所番号)
                End If
                If "" = s_C_SAS.地域区分 Then
                    Return String.Format(s書式_基本地域区分と出力対象名, _
                       "包括支援センター事業所", _
                       s_C_SAS.事業所番号, s_C_SAS.名称)
                End If
            End If


            '自社サービスのFK_事業所を対象サービスにあった値に更新
            Dim s_FK包括支援センター As String = ""
            If i請求計算情報.保険証情報.Is自社の利用者 Then
                ' The service type defaults to 43, is 46 for prevention and AF for
                ' project-eligible users. Each branch uses it to find the matching office.
                Dim sサービス種類 As String = "43"
                If i請求計算情報.保険証情報.Is予防 Then
                    sサービス種類 = "46"
                ElseIf i請求計算情報.保険証情報.Is事業対象者 Then
                    sサービス種類 = "AF"
                End If
                ' An empty result means the company's own office for this service type is not
                ' registered.
                s_FK包括支援センター = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sサービス種類) '事業対象者を含める
                If "" = s_FK包括支援センター Then
                    Return "自社の「" & c請求_基本.Getサービス種類名称(sサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "」が未指定です。" & vbCr & vbCr & _
                        "各種登録情報＞自社情報 画面で指定してください。"
                End If
                s_C_S = mCashManager.Get_サービス事業所情報_PK_Key(s_FK包括支援センター)
                ' If GetTantoService returns false, the own office is not set to handle this
                ' service type, so a message asks for it to be assigned.
                If s_C_S.GetTantoService(sサービス種類) Then
                Else
                    Return "自社(" & s_C_S.事業所番号 & " " & s_C_S.GetKobetuMeisyo(sサービス種類) & ") の「" & c請求_基本.Getサービス種類名称(sサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "」が未指定です。" & vbCr & vbCr & _
                        "各種登録情報＞事業所情報 画面で指定してください。"
                End If

            Else
                Dim s_事業所名 As String = ""
                Dim s_事業所番号 As String = ""
                Dim sサービス種類 As String = "43"
                If i請求計算情報.保険証情報.Is予防 Then
                    sサービス種類 = "46"
                ElseIf i請求計算情報.保険証情報.Is事業対象者 Then
                    sサービス種類 = "AF"
                End If
                ' After the call, s_事業所名 is used as the office key. If it is empty, no office
                ' matched the plan office number for this service type.
                mCashManager.Get_サービス事業所情報_JigyosyoNo( _
                            sサービス種類, _
                            i請求計算情報.保険証情報.月末の居宅サービス計画_事業所番号, _
                            s_事業所名, s_事業所番号, False, "", "", True)
                s_FK包括支援センター = s_事業所名

                If "" = s_事業所名 Then
                    '自社情報に未登録
                    s_FK包括支援センター = i請求計算情報.保険証情報.月末の居宅サービス計画_事業所番号
                    Return "居宅介護支援事業所(" & s_FK包括支援センター & ") の「" & c請求_基本.Getサービス種類名称(sサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "」が未指定です。" & vbCr & vbCr & _
                        "各種登録情報＞事業所情報 画面で指定してください。"
                End If
            End If

            ' Both branches leave the office key in s_FK包括支援センター, and that office's area class is
            ' checked here.
            s_C_SAS = mCashManager.Get_サービス事業所情報_PK_Key(s_FK包括支援センター)
            If "" = s_C_SAS.地域区分 Then
                Return String.Format(s書式_基本地域区分と出力対象名, _
                   "居宅支援事業所", _
                   s_C_SAS.事業所番号, s_C_SAS.名称)
            End If

        End If


        ' The caller's flag chooses between the plan list and the actual-records list.
        Dim s_List実績 As List(Of c月間DB_データ) = i請求計算情報.DB月間プラン_リスト
        If i予定または実績 = en.プランまたは実績.実績 Then
            s_List実績 = i請求計算情報.DB月間実績_リスト
        End If
        For Each s_DB実績 As c月間DB_データ In s_List実績

            ' Medical home-nursing schedules are skipped, so they need no area class.
            If s_DB実績.Is医療訪問看護スケジュール Then Continue For

            Dim sサービス開始時刻 As String
            s_C_S = mCashManager.Get_サービス事業所情報_PK_Key(s_DB実績.FK_サービス事業所)

            sサービス開始時刻 = ""
            ' Schedules with a period show a date range. Others show a date with a start and end
            ' time.
            If s_DB実績.Is期間あり_スケジュール Then
                sサービス開始時刻 = fc.d日付関係.和暦MD(s_DB実績.サービス開始日時, False) & " ～ " & fc.d日付関係.和暦MD(s_DB実績.サービス終了日時, False)
            Else
                '連続データが時間で指定されている
                sサービス開始時刻 = fc.d日付関係.和暦MD(s_DB実績.サービス開始日時, False) & " " & fc.d日付関係.時間HM(s_DB実績.サービス開始日時, False) & " ～ " & fc.d日付関係.時間HM(s_DB実績.サービス終了日時, False)
            End If
            Dim sエラー詳細情報 As String = String.Format("スケジュール {0}:{1} {2}" & vbCr & vbCr, Mid(s_DB実績.対象_サービス種類, 1, 2), c請求_基本.Getサービス種類名称(s_DB実績.対象_サービス種類, en.Getサービス種類名称_オプション.短縮名, False), sサービス開始時刻)
            If "" = s_C_S.PK_サービス事業者 Then
                Return String.Format(sエラー詳細情報 & s書式_エラー詳細, "サービス提供事業所", s_DB実績.FK_サービス事業所)
            End If
            ' Offices that only give non-insurance services may leave the area class empty.
            If "" = s_C_S.地域区分 And Not s_C_S.Is保険外サービス提供者_単独 Then
                Return String.Format(sエラー詳細情報 & s書式_基本地域区分と出力対象名, _
                   "サービス提供事業所", _
                   s_C_S.事業所番号, s_C_S.名称)
            End If

        Next
        ' Reaching this line means no problem was found. sRet is never assigned, so the result is
        ' "".
        Return sRet

    End Function
End Class
