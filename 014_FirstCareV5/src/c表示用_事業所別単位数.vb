''' <summary>
''' Turns unit-management records into display rows of unit counts per service office and service
''' type, then orders and searches them. Make表示用事業所_サービス種類別リスト filters the records, fills one row
''' per kept record and splits its units into the insurance claim, benefit management and excess
''' amounts. It then sorts the rows by the key that ToString builds. Find returns the first row
''' whose office, two-character service type, service code, start month and insurer number match, as
''' judged by c単位数管理DB_データ.isEqual単位数管理.
''' </summary>
Public Class c表示用_事業所別単位数
    Public 事業所番号 As String
    Public FK_事業所番号 As String
    Public 事業所名 As String

    Public サービス種類 As String
    Public 短縮_サービス種類名 As String

    ' 2009.07.17 特地加算単位数は含んでいない

    Public 単位数_予定分または実績分 As Integer
    Public 単位数_国保請求 As Integer
    Public 単位数_給付管理 As Integer
    Public 単位数_超過分 As Integer
    Public 単位数_超過分_限度対象外 As Integer

    Public 自費_優先順位 As Integer

    Public 実施チェック As Boolean
    Public サービス提供_実績確認 As Boolean
    Public 受取チェック As Boolean

    'サービスコードを追加
    '2016/10/02

    Public サービスコード As String
    Public 適用開始年月 As Date
    Public 証記載保険者番号 As String
    Public Sub New()
        Me.サービスコード = ""
        ' Set to Nothing, a Date field holds its default value. Only the 総合事業 独自定額 and 独自定率 rows
        ' overwrite these three fields, so every other row passes these defaults to Find's
        ' comparison.
        Me.適用開始年月 = Nothing
        Me.証記載保険者番号 = ""
    End Sub

    Public Shared Function Make表示用事業所_サービス種類別リスト(ByRef iDB単位数管理_リスト As List(Of c単位数管理DB_データ)) As c表示用_事業所別単位数()


        Dim rtnList() As c表示用_事業所別単位数 = New c表示用_事業所別単位数() {}
        Dim s As c単位数管理DB_データ
        Dim sd As c表示用_事業所別単位数
        For Each s In iDB単位数管理_リスト

            With s  ' iList

                'サービス提供省略時は移動してきた事業所のデータが出力されないため対策
                If Not c請求_基本.is総合事業_独自定額サービス(.サービス種類コード) AndAlso Not c請求_基本.is総合事業_独自定率サービス(.サービス種類コード) Then
                    ' A record with no service office, or with zero units this month, gives no
                    ' row. 独自 services are the exception: they stay while either the monthly units
                    ' or the out-of-limit excess is nonzero.
                    If .FK_サービス提供事業所番号 = "" OrElse .訪通_当月単位数 = 0 Then
                        Continue For
                    End If
                Else
                    If .FK_サービス提供事業所番号 = "" OrElse (.訪通_当月単位数 = 0 AndAlso .単位数_限度対象外_超過分 = 0) Then
                        Continue For
                    End If
                End If

                If FCLib.fc.Isサービス提供モード Then
                    ' In service-provision mode, rows are kept only for the company's own offices.
                    If Not mCashManager.Get自社情報().Is自社_サービス提供事業所(.サービス種類コード, .FK_サービス提供事業所番号) Then
                        '自社の事業所を実績に出したくない場合
                        '自社の事業所でないサービスは出さない。
                        Continue For

                    End If

                End If

                sd = New c表示用_事業所別単位数()

                Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス提供事業所番号)
                sd.FK_事業所番号 = .FK_サービス提供事業所番号
                sd.事業所番号 = jigyosyo.事業所番号
                ' The service type is the first two characters of the record's type code. It
                ' drives the office name, the short label and the ToString sort group.
                sd.サービス種類 = Mid(.サービス種類コード, 1, 2)
                sd.事業所名 = jigyosyo.GetKobetuMeisyo(sd.サービス種類)

                sd.短縮_サービス種類名 = c請求_基本.Getサービス種類名称(sd.サービス種類, en.Getサービス種類名称_オプション.短縮名, False)

                'サービスコードを追加
                '2016/10/02

                If c請求_基本.is総合事業_独自定額サービス(Mid(.サービス種類コード, 1, 2)) OrElse c請求_基本.is総合事業_独自定率サービス(Mid(.サービス種類コード, 1, 2)) Then
                    sd.サービスコード = .サービスコード
                    sd.適用開始年月 = .適用開始年月
                    sd.証記載保険者番号 = .証記載保険者番号
                End If

                ' Removes "予防" from the name and appends "(予)". A name with 予防 at the front
                ' therefore shows as the remaining name followed by (予).
                If InStr(sd.短縮_サービス種類名, "予防") > 0 Then sd.短縮_サービス種類名 = Replace(sd.短縮_サービス種類名, "予防", "") & "(予)"
                If "76" = sd.サービス種類 Then
                    sd.短縮_サービス種類名 = "定期巡回・随時"
                End If

                sd.単位数_予定分または実績分 = .訪通_当月単位数

                ' With no limit value set, no benefit-management split is done. For 独自 services
                ' that have an out-of-limit count, the excess is subtracted from the claim.
                ' Otherwise the whole amount is claimed and the excess is 0.
                If isNullInt(.制限給付値) Then
                    'ケアマネ分などが該当
                    If (c請求_基本.is総合事業_独自定額サービス(Mid(.サービス種類コード, 1, 2)) OrElse c請求_基本.is総合事業_独自定率サービス(Mid(.サービス種類コード, 1, 2))) AndAlso Not isNullInt(.総合事業_独自定率定額_管理外超過回数) Then
                        If c請求_基本.is総合事業_独自定額サービス(Mid(.サービス種類コード, 1, 2)) OrElse c請求_基本.is総合事業_独自定率サービス(Mid(.サービス種類コード, 1, 2)) Then
                            If Not isNullInt(.総合事業_独自定率定額_管理外超過回数) Then
                                '単位数_限度対象外_超過分は国保請求単位数より除く
                                sd.単位数_国保請求 = sd.単位数_予定分または実績分 - .単位数_限度対象外_超過分
                                sd.単位数_超過分_限度対象外 = .単位数_限度対象外_超過分
                                sd.単位数_超過分 = .単位数_限度対象外_超過分
                            End If
                        End If
                    Else
                        sd.単位数_国保請求 = sd.単位数_予定分または実績分
                        sd.単位数_給付管理 = .単位数_支給限度内単位数     '不要だがわかりやすいようにセット
                        sd.単位数_超過分 = 0    '不要限度対象外すら印字なし
                    End If
                Else
                    '給付管理がONの場合
                    With sd

                        '給付管理がONの場合
                        .単位数_給付管理 = Math.Min(s.制限給付値, s.単位数_支給限度内単位数)
                        '単位数_給付管理に値をセットした時のみ、国保請求単位数へ特地加算を加算
                        .単位数_国保請求 = s.単位数_支給限度内単位数
                        .単位数_国保請求 += s.単位数_特地加算や療養指導など

                        If c請求_基本.is総合事業_独自定額サービス(Mid(s.サービス種類コード, 1, 2)) OrElse c請求_基本.is総合事業_独自定率サービス(Mid(s.サービス種類コード, 1, 2)) Then
                            If s.単位数_限度対象外_超過分 > 0 Then
                                '単位数_限度対象外_超過分を単位数_予定分または実績分へ加算
                                '限度対象外超過分がある場合のみ
                                .単位数_予定分または実績分 = .単位数_国保請求 + s.単位数_限度対象外_超過分
                                .単位数_超過分 = .単位数_予定分または実績分 - .単位数_国保請求
                            Else
                                .単位数_超過分 = .単位数_予定分または実績分 - .単位数_国保請求
                            End If
                        Else
                            .単位数_超過分 = .単位数_予定分または実績分 - .単位数_国保請求
                        End If

                        .単位数_超過分_限度対象外 = s.単位数_限度対象外_超過分
                    End With
                End If

                With sd
                    .自費_優先順位 = s.自費_優先順位
                    '実績チェック
                    .実施チェック = IIf("1" = s.実績回収, True, False)
                    'サービス提供実績チェックを追加
                    .サービス提供_実績確認 = IIf("1" = s.サービス提供_実績回収, True, False)
                    .受取チェック = IIf("1" = s.プラン受取, True, False)
                End With

                ' The array grows by one slot for each kept row, and the new row goes into the
                ' last index.
                ReDim Preserve rtnList(UBound(rtnList) + 1)
                rtnList(UBound(rtnList)) = sd

            End With
        Next

        ' Sort keys come from ToString. Array.Sort reorders rtnList in step with its keys, so rows
        ' come out ordered by type group, then office number, then service code.
        Dim xKeyList(rtnList.Count - 1) As String

        Dim i As Integer
        For i = 0 To rtnList.Count - 1
            xKeyList(i) = rtnList(i).ToString
        Next

        System.Array.Sort(xKeyList, rtnList)


        Return rtnList

    End Function

    Public Shared Function Find(ByRef iList() As c表示用_事業所別単位数, _
                                ByVal iFK_事業所 As String, _
                                ByVal iサービス種類 As Integer, _
                                     ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String _
                                ) As c表示用_事業所別単位数

        ' Formats an Integer type as two digits, so 1 becomes "01", then calls the String
        ' overload.
        Return c表示用_事業所別単位数.Find(iList, iFK_事業所, Format(iサービス種類, "00"), iサービスコード, i適用開始年月, i証記載保険者番号)

    End Function

    Public Shared Function Find(ByRef iList() As c表示用_事業所別単位数, _
                                ByVal iFK_事業所 As String, _
                                ByVal iサービス種類 As String, _
                                     ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String _
                                ) As c表示用_事業所別単位数

        ' Cuts the argument to its first two characters, so a full service code matches the
        ' two-character type stored on each row.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        For Each c As c表示用_事業所別単位数 In iList
            With c
                If c単位数管理DB_データ.isEqual単位数管理(.FK_事業所番号, .サービス種類, .サービスコード, .適用開始年月, .証記載保険者番号, _
                    iFK_事業所, iサービス種類, iサービスコード, i適用開始年月, i証記載保険者番号) Then

                    Return c
                End If
            End With
        Next

        Return Nothing

    End Function


    ''' <summary>
    ''' Builds the key that sorts the list, which also serves as a readable summary of the row. Its
    ''' leading three characters decide the order of the service-type groups.
    ''' </summary>
    Public Overrides Function ToString() As String

        Dim s As String = ""

        'A1 = 地域 or A9=独自定額サービス 101 地域包括型
        'A2 = 介護予防日常生活支援事業 or A9=独自定額サービス 101 介護予防包括型
        'A3 = 介護予防ケアマネジメント or A9=独自定額サービス 101 介護予防支援事業（Ａ３）
        'A4 = 一般介護予防事業 or A9=独自定額サービス 101 一般介護予防事業
        'A7 = 総合事業休止届一覧表対象 独自定率サービス  - 住所地特例対象施設入所者生活介護,住所地特例対象特定施設入居者生活介護,住所地特例対象認知症対応型共同生活介護

        Dim Short_事業所番号 As String = ""
        Dim tサービス種類 As Integer

        ' Types that start with "A" use their two characters directly as the group. These go into
        ' the width-3 field of the format string.
        If "A" = Mid(Me.サービス種類, 1, 1) Then
            Short_事業所番号 = Mid(Me.サービス種類, 1, 2)
        Else
            tサービス種類 = fc.ToInt(Me.サービス種類, False)
            If 11 <= tサービス種類 AndAlso tサービス種類 <= 16 Then
                tサービス種類 = tサービス種類
            ElseIf 61 <= tサービス種類 AndAlso tサービス種類 <= 66 Then
                ' Preventive types 61 to 66 map to 11 to 16, so each one sorts next to its
                ' ordinary type. Example: 63 becomes 13, formatted as "013".
                tサービス種類 = tサービス種類 - 50
            ElseIf 71 = tサービス種類 Then
                tサービス種類 = tサービス種類
            ElseIf 72 = tサービス種類 OrElse 74 = tサービス種類 Then
                tサービス種類 = tサービス種類
            ElseIf 17 = tサービス種類 OrElse 67 = tサービス種類 Then
                ' Types 17 and 67 become 417, which places them after every group from 001 to 399.
                tサービス種類 = 417 'CおよびDの居宅介護支援事業所は最後に表示する
            ElseIf 31 = tサービス種類 OrElse 34 = tサービス種類 Then
                tサービス種類 = 331 '     34 = 予防福祉用具
            ElseIf 21 <= tサービス種類 AndAlso tサービス種類 <= 23 Then
                ' Types 21 to 23 become 521 to 523. Types 24 to 26 subtract 3 first, so they share
                ' those same groups.
                tサービス種類 = 500 + tサービス種類
            ElseIf 24 <= tサービス種類 AndAlso tサービス種類 <= 26 Then
                tサービス種類 = 500 + tサービス種類 - 3
            End If

            Short_事業所番号 = Format(tサービス種類, "000")
        End If

        Dim サービスコード As String = ""
        ' Only the A3, A4, A7 and A8 types put their real service code into the key. Every other
        ' type uses "0000", so its rows are not split apart by service code.
        If "A3" = Mid(Me.サービス種類, 1, 2) OrElse "A4" = Mid(Me.サービス種類, 1, 2) OrElse "A7" = Mid(Me.サービス種類, 1, 2) OrElse "A8" = Mid(Me.サービス種類, 1, 2) Then
            サービスコード = Me.サービスコード
        Else
            サービスコード = "0000"
        End If

        ' The group, office number and code come first in the string so that they control the sort
        ' order. The unit amounts and flags that follow only act as tie-breakers.
        s = String.Format("{0,3:000}.{1,-10}.{2} 全({3, -5}) 国({4,-5}) 給({5,-5}) 超({6,-5}) ★順{7}★ ●実 {8}●", _
            Short_事業所番号, Me.事業所番号, サービスコード, _
            Format(Me.単位数_予定分または実績分, "#,##0"), _
            Format(Me.単位数_国保請求, "#,##0"), _
            Format(Me.単位数_給付管理, "#,##0"), _
            Format(Me.単位数_超過分, "#,##0"), _
            Me.自費_優先順位, IIf(Me.実施チェック, "済", "　"))

        Return s

    End Function

End Class
