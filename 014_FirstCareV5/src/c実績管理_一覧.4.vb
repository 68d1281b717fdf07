' Builds and draws the actual-results list screen: it recalculates per-row unit counts and burden
' amounts plus the footer totals, and formats each row for one of three list layouts. The order
' matters: Renew表示用リストBy条件一致 fills the lookup from make一覧_補助情報リスト, lets the base class rebuild
' 表示データリスト, optionally filters it for medical home nursing, then stamps 行Index on every row.
' Display1行分 later reads 行Index to compare a row with the one before it and gray out repeated
' values. The checkbox handler writes the row's checked state back to the unit-count table under a
' DB lock.
Imports FCLib

Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス

#Region "予定時間編集 mMy予定時間編集"

#End Region

#Region "合計 mTotal利用単位数など"

    ''' <summary>
    ''' Totals are cleared first because addTotal only ever adds to them.
    ''' </summary>
    Public Overrides Sub Renew表示用リストBy条件一致()
        clearTotal()

        ' On the per-client screen, stale display values are zeroed so a client with no lookup
        ' entry ends up with zeros instead of the previous refresh's numbers.
        If fc.Isサービス提供モード Then
            If Not 表示データリスト Is Nothing Then
                '利用者別一覧は、利用単位数を表示している関係上、
                If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
                    For Each id In 表示データリスト
                        id.表示用_利用単位数 = 0
                        id.表示用_計画単位数 = 0
                        id.表示用_給付単位数 = 0
                        id.表示用_自費単位数 = 0
                        id.表示用_保険負担額 = 0
                        id.表示用_公費負担額 = 0
                        id.表示用_利用者負担額 = 0

                    Next
                End If
            End If
        End If

        make一覧_補助情報リスト()

        MyBase.Renew表示用リストBy条件一致()

        ' Rebuilds the list with a filter: rows marked 両方 are always kept, 介護のみ rows are dropped
        ' when m集計タイプ_介護と医療 is 2, 医療のみ rows are dropped when it is 1, and 未定義 rows are always
        ' dropped.
        If m認証.Is医療訪問看護 Then
            '表示データとは別の合計を作る為
            '介護と医療　の単位数を考慮
            Dim LstTmp As List(Of c一覧表示_データクラス) = 表示データリスト
            表示データリスト = New List(Of c一覧表示_データクラス)

            For Each id In LstTmp
                Select Case id.en介護と医療_利用者ステータス
                    Case en.介護と医療.両方
                    Case en.介護と医療.介護のみ
                        If m集計タイプ_介護と医療 = 2 Then
                            Continue For
                        End If
                    Case en.介護と医療.医療のみ
                        If m集計タイプ_介護と医療 = 1 Then
                            Continue For
                        End If
                    Case en.介護と医療.未定義
                        Continue For
                End Select

                With id
                    Dim t一覧_補助情報 As c一覧_補助情報 = Nothing
                    ' Burden amounts are copied for every screen. Unit counts are copied only on
                    ' the per-client screen, and not when the service-type button has 99 selected.
                    If m一覧_補助情報リスト.TryGetValue(.内部キー_FK_利用者, t一覧_補助情報) Then
                        .表示用_保険負担額 = t一覧_補助情報.保険分負担額
                        .表示用_公費負担額 = t一覧_補助情報.公費分負担額
                        .表示用_利用者負担額 = t一覧_補助情報.利用者負担額

                        If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
                            If 画面_Myサービス種類Button Is Nothing OrElse (画面_Myサービス種類Button._選択済み_サービス種類 <> 99) Then
                                .表示用_利用単位数 = t一覧_補助情報.利用単位数
                                .表示用_給付単位数 = t一覧_補助情報.給付単位数
                                .表示用_自費単位数 = t一覧_補助情報.自費単位数
                                .表示用_計画単位数 = t一覧_補助情報.計画単位数
                            End If
                        End If

                    End If

                    ' The check also runs when the lookup had no entry, so such a row survives
                    ' only if its existing values are non-zero. Example: use units 100 and
                    ' everything else 0 gives 100, so the row is kept.
                    If .表示用_利用単位数 + .表示用_給付単位数 + .表示用_自費単位数 + .表示用_保険負担額 + .表示用_公費負担額 + .表示用_利用者負担額 = 0 Then
                        '内容がない場合は加えない
                        Continue For
                    End If
                End With

                表示データリスト.Add(id)
            Next

        End If

        ' Holds the client keys already added to the totals, so a client listed on several rows is
        ' counted once.
        Dim t集計済み利用者 As New HashSet(Of Object)
        For Ix As Integer = 0 To 表示データリスト.Count - 1
            Dim id As c一覧表示_データクラス = 表示データリスト(Ix)
            ' 行Index must match the final list position, because the row formatters compare
            ' 表示データリスト(行Index - 1) with the current row.
            id.行Index = Ix
            If fc.Isサービス提供モード Then
                ' On the provider-by-client screen, row values and totals are left as the base
                ' class produced them, so the footer totals stay at their cleared values.
                If 実績一覧画面ID = en.実績一覧画面.事業者_利用者別 Then
                Else
                    Dim t一覧_補助情報 As c一覧_補助情報 = Nothing
                    If m一覧_補助情報リスト.TryGetValue(id.内部キー_FK_利用者, t一覧_補助情報) Then
                        ' A row whose service type converts to 99 shows zero units but still shows
                        ' the client's burden amounts.
                        id.表示用_利用単位数 = IIf(99 = fc.ToInt(id.表示用_サービス種類, False), 0, t一覧_補助情報.利用単位数)
                        id.表示用_給付単位数 = IIf(99 = fc.ToInt(id.表示用_サービス種類, False), 0, t一覧_補助情報.給付単位数)
                        id.表示用_自費単位数 = IIf(99 = fc.ToInt(id.表示用_サービス種類, False), 0, t一覧_補助情報.自費単位数)
                        id.表示用_計画単位数 = IIf(99 = fc.ToInt(id.表示用_サービス種類, False), 0, t一覧_補助情報.計画単位数)
                        id.表示用_保険負担額 = t一覧_補助情報.保険分負担額
                        id.表示用_公費負担額 = t一覧_補助情報.公費分負担額
                        id.表示用_利用者負担額 = t一覧_補助情報.利用者負担額

                        ' This is called once per client key, so later rows for the same client
                        ' add nothing. It receives
                        ' the dictionary entry, not the row values set above, so the service-type
                        ' 99 zeroing does not reach it.
                        If t集計済み利用者.Add(id.内部キー_FK_利用者) Then
                            addTotal(t一覧_補助情報)
                        End If
                    End If
                End If
            End If
        Next

        ' Only the first label is null-checked. The other five labels are assumed to exist
        ' whenever that one does.
        If mLblTotal利用単位数 IsNot Nothing Then
            mLblTotal利用単位数.Text = Format(mTotal利用単位数, "#,###,##0")
            mLblTotal給付単位数.Text = Format(mTotal給付単位数, "#,###,##0")
            mLblTotal自費単位数.Text = Format(mTotal自費単位数, "#,###,##0")
            ' A negative total leaves the label blank. Example: 12345 is shown as "\12,345", while
            ' -1 is shown as "".
            mLblTotal保険負担額.Text = IIf(0 <= mTotal保険負担額, "\" & Format(mTotal保険負担額, "##,###,##0"), "")
            mLblTotal公費負担額.Text = IIf(0 <= mTotal公費負担額, "\" & Format(mTotal公費負担額, "##,###,##0"), "")
            mLblTotal利用者負担額.Text = IIf(0 <= mTotal利用者負担額, "\" & Format(mTotal利用者負担額, "##,###,##0"), "")
        End If
    End Sub

#End Region

#Region "集計タイプ 介護と医療"


#End Region

#Region "一覧を画面表示する mLblTotal利用単位数など ・１行表示"

#End Region

    ''' <summary>
    ''' Formats one row for the provider-by-client layout, placing each item at a running X offset.
    ''' Tracing the offsets gives 4 for the number, 74 for the name, 284 for the insured number, 349
    ''' for the client name, 444 for care level, 504 for the ratio, 529 for status, 569 for staff,
    ''' 666 for service type, and 696, 756 and 811 for the three unit columns.
    ''' </summary>
    Private Sub 一覧リスト_1行編集_事業所_利用者別(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)

        ' The key joins the client's primary key and the provider key with a tab, so one client
        ' can appear once per provider.
        cd.内部キー = id.利用者キャッシュデータ.PK_Key & vbTab & id.内部キー_FK_事業者

        cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
        Dim X As Integer = 4

        Dim Color黒 As Color = Color.Black
        Dim Color前行と同じ色 As Color = Color黒
        If 0 < id.行Index Then
            ' The provider number and name are drawn in light gray when they repeat the previous
            ' row's provider, which shows rows as grouped.
            If 表示データリスト(id.行Index - 1).内部キー_FK_事業者 = 表示データリスト(id.行Index).内部キー_FK_事業者 Then
                Color前行と同じ色 = Color.LightGray '暫定
            End If
        End If

        X += 0
        Create表示項目(cd, id.表示用_事業所番号, X, Color前行と同じ色, False, False, 9)

        X += 60 + 10
        Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(id.表示用_事業所名, 32, True), X, Color前行と同じ色, False, False, 9)

        cd.IsChecked = id.表示用_実施チェック
        ' The checkbox mark is placed at the list control's fixed checkbox column, not at X, so X
        ' does not move.
        Create表示項目(cd, IIf(cd.IsChecked, PropIni_.IsCheckedStr, "　"), mLst利用者一覧._CheckBox_X, Color黒, False, False, 9)

        X += 130 + 10 + 70
        Create表示項目(cd, id.Dis被保険者番号, X, Color黒, False, False, 9)

        Dim Color被保険者 As Color = Color黒
        ' Red means no insured card or an empty insured number. Otherwise, preventive-care or
        ' program-target clients get the configured preventive color.
        If id.被保険者証データ Is Nothing OrElse id.被保険者証データ.HihoNo = "" Then
            Color被保険者 = Color.Red
        Else
            If id.Chk予防 OrElse id.Chk事業対象 Then
                Color被保険者 = PropIni.Get介護予防_文字色
            End If
        End If
        X += 65
        Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(id.Dis利用者名, 13, False), X, Color被保険者, False, False, 9)
        X += 95
        Create表示項目(cd, id.Dis要介護度, X, Color被保険者, False, False, 9)

        X += 60
        Create表示項目(cd, id.Dis負担割合.PadLeft(2), X, Color黒, False, False, 9)

        X += 30
        ' Status shows "確定" only when the plan state equals "確定". It is blank when the state is
        ' empty or the row belongs to another provider, and "----" for any other state.
        Dim str状況 As String = "確定"
        If id.表示用_プラン状態 = "" OrElse id.Is他事業所 Then
            str状況 = "    "
        Else
            If str状況 <> id.表示用_プラン状態 Then
                str状況 = "----"
            End If
        End If
        X -= 5
        Create表示項目(cd, str状況, X, Color黒, False, False, 9)

        X += 27
        Dim Color請求対象外 As Color = Color黒
        If id.表示用_請求対象外 Then
            Color請求対象外 = Color.FromArgb(192, 0, 0)     '薄い赤
            Create表示項目(cd, "外", X, Color請求対象外, False, False, 9)
        Else
            Create表示項目(cd, " ", X, Color請求対象外, False, False, 9)
        End If

        ' Undoes the 27 and then shifts by 5, so the staff column starts at the status column plus
        ' 40.
        X -= 27
        X += 5


        X += 35
        Create表示項目(cd, id.Dis担当者名, X, Color黒, False, False, 9)

        X += 97

        Create表示項目(cd, id.表示用_サービス種類, X, Color黒, False, False, 9)

        X += 30
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_利用単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        X += 60
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_給付単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        X += 55
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_自費単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        ' The self-pay priority column appears only in care-support mode.
        If fc.Is居宅支援モード Then
            X += 55
            Create表示項目(cd, IIf(mAdo.isNullInt(id.表示用_自費優先), "", id.表示用_自費優先), X, Color黒, False, False, 9)

        End If

    End Sub

    ''' <summary>
    ''' Formats one row for the client-by-provider layout. Client-related items go in light gray
    ''' when the previous row has the same client, and the provider-related items stay black.
    ''' </summary>
    Private Sub 一覧リスト_1行編集_利用者_事業所別(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)

        cd.内部キー = id.利用者キャッシュデータ.PK_Key & vbTab & id.内部キー_FK_事業者
        Dim X As Integer

        Dim Color黒 As Color = Color.Black
        Dim Color前行と同じ色 As Color = Color黒
        If 0 < id.行Index Then
            ' Items already on cd before this method runs are also repainted gray, so the whole
            ' repeated-client part of the row matches.
            If 表示データリスト(id.行Index - 1).内部キー_FK_利用者 = 表示データリスト(id.行Index).内部キー_FK_利用者 Then
                Color前行と同じ色 = Color.LightGray '暫定
                '2018/03/06追加
                'Mantis：1530 [ホ]利用者-事業所-サ種別の場合、同じ利用者の2行目以降の一部の文字背景色がグレーになっている
                '一覧_ComboData生成時に、グレーで設定された色を再度変更する。
                For Ix = 0 To cd.表示テキスト情報.Count - 1
                    Dim ct As cComboData.ComboTextItem = cd.表示テキスト情報(Ix)
                    Dim t一覧_ComboData生成時に使用する表示テキスト情報 As New cComboData.ComboTextItem
                    t一覧_ComboData生成時に使用する表示テキスト情報.表示テキスト = ct.表示テキスト
                    t一覧_ComboData生成時に使用する表示テキスト情報.表示位置 = ct.表示位置
                    t一覧_ComboData生成時に使用する表示テキスト情報.表示色 = Color前行と同じ色
                    cd.表示テキスト情報(Ix) = t一覧_ComboData生成時に使用する表示テキスト情報
                Next
            End If
        End If
        ' Starts at a fixed 294 so this layout's columns sit to the right of whatever the base
        ' formatter placed.
        X = 294

        Create表示項目(cd, id.Dis負担割合.PadLeft(2), X, Color前行と同じ色, False, False, 9)

        X += 37
        Dim str状況 As String = "確定"
        If id.表示用_プラン状態 = "" OrElse id.Is他事業所 Then
            str状況 = "    "
        Else
            If str状況 <> id.表示用_プラン状態 Then
                str状況 = "----"
            End If
        End If
        X -= 10
        Create表示項目(cd, str状況, X, Color前行と同じ色, False, False, 9)

        X += 27
        Dim Color請求対象外 As Color = Color黒
        If id.表示用_請求対象外 Then
            Color請求対象外 = Color.FromArgb(192, 0, 0)     '薄い赤
            Create表示項目(cd, "外", X, Color請求対象外, False, False, 9)
        Else
            Create表示項目(cd, " ", X, Color請求対象外, False, False, 9)
        End If

        X -= 27
        X += 10
        Dim x担当者名 As String = id.Dis担当者名
        ' The staff surname from the staff cache replaces Dis担当者名 only when both the staff ID and
        ' the cached surname are non-empty.
        If "" <> id.一覧表示用_担当者ID Then
            Dim t担当者 As cデータ_ログイン = mCashManager.Get職員情報(id.一覧表示用_担当者ID)
            If "" <> t担当者.Sei Then
                x担当者名 = t担当者.Sei
            End If
        End If
        X += 35
        Create表示項目(cd, x担当者名, X, Color前行と同じ色, False, False, 9)

        X += 62
        Create表示項目(cd, id.表示用_事業所番号, X, Color黒, False, False, 9)

        X += 65
        ' Mid keeps at most 12 characters of the provider name. Characters are counted here, not
        ' half-width widths as in the other layout.
        Create表示項目(cd, Mid(id.表示用_事業所名, 1, 12), X, Color黒, False, False, 9)

        cd.IsChecked = id.表示用_実施チェック
        Create表示項目(cd, IIf(cd.IsChecked, PropIni_.IsCheckedStr, "　"), mLst利用者一覧._CheckBox_X, Color黒, False, False, 9)

        ' This jump places the service type at 675, then the unit columns at 705, 765 and 820, and
        ' self-pay priority at 875, which is always shown in this layout.
        X += 182
        Create表示項目(cd, id.表示用_サービス種類, X, Color黒, False, False, 9)

        X += 30
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_利用単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        X += 60
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_給付単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        X += 55
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_自費単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)


        X += 55
        Create表示項目(cd, IIf(mAdo.isNullInt(id.表示用_自費優先), "", id.表示用_自費優先), X, Color黒, False, False, 9)

    End Sub

    ''' <summary>
    ''' Formats one row for the per-client layout. The key is the client's primary key alone, and
    ''' nothing is grayed because each client appears once.
    ''' </summary>
    Private Sub 一覧リスト_1行編集_利用者別(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)

        cd.内部キー = id.利用者キャッシュデータ.PK_Key
        Dim X As Integer

        Dim Color黒 As Color = Color.Black
        Dim Color前行と同じ色 As Color = Color黒

        X = 292
        Create表示項目(cd, id.Dis負担割合.PadLeft(2), X, Color前行と同じ色, False, False, 9)

        X += 30
        Dim str状況 As String = "確定"   '一覧_債権_情報データの作成が一緒
        If id.表示用_プラン状態 = "" OrElse id.Is他事業所 Then
            str状況 = "    "
        Else
            If str状況 <> id.表示用_プラン状態 Then
                str状況 = "----"
            End If
        End If
        X -= 10
        Create表示項目(cd, str状況, X, Color前行と同じ色, False, False, 9)
        X += 27

        Dim Color請求対象外 As Color = Color黒

        If id.表示用_請求対象外 Then
            Color請求対象外 = Color.FromArgb(192, 0, 0)     '薄い赤
            Create表示項目(cd, "外", X, Color請求対象外, False, False, 9)
        Else
            Create表示項目(cd, " ", X, Color請求対象外, False, False, 9)
        End If


        X -= 27

        Dim Color利用単位数 As Color = Color黒
        X += 40
        ' Care-support mode shows the staff name and update date. Other modes show the support
        ' provider name. Both branches compare plan units with used units.
        If (fc.Is居宅支援モード) Then
            '2018/08/13 この不具合は7.000に含める
            'Mantis：1034 [ニ]担当者一覧画面で利用者が選択出来ない　[CL]

            Dim str担当者名 As String = id.Dis担当者名
            If "" <> id.一覧表示用_担当者ID Then
                Dim t担当者 As cデータ_ログイン = mCashManager.Get職員情報(id.一覧表示用_担当者ID)
                If "" <> t担当者.Sei Then
                    str担当者名 = t担当者.Sei
                End If
            End If


            Create表示項目(cd, str担当者名, X, Color黒, False, False, 9)

            X += 80 '担当者がない場合前に寄せる
            '計画書作成日のため、実績日時
            Create表示項目(cd, fc.d日付関係.和暦MD(id.表示用_更新日時, False), X, Color黒, False, False, 9)
            X += 90

            '6/20 計画単位数をカットした 入らないので・・・
            Dim str比較 As String = "="
            ' The comparison colors the used-units column. Example: plan 1000 and use 800 gives
            ' ">" with used units in green, plan 800 and use 1000 gives "<" in red, and equal
            ' values give "=" in black.
            If id.表示用_計画単位数 > id.表示用_利用単位数 Then
                str比較 = ">"   '計画より利用が少ない場合
                Color利用単位数 = Color.FromArgb(0, 128, 0)
            ElseIf id.表示用_計画単位数 < id.表示用_利用単位数 Then
                str比較 = "<"
                Color利用単位数 = Color.FromArgb(192, 0, 0)
            End If
            Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_計画単位数, "##,##0"), 6, False) & "  " & str比較, X, Color黒, False, False, 9)
            X += 30
        Else
            Dim Cash支援事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(id.表示用_FK_支援事業所)
            ' The provider name is taken from the first non-empty of the provider's named items
            ' 43, 46 and "AF", and is cut to 10 characters.
            Dim x支援専門員事業所 As String = Cash支援事業所.GetKobetuMeisyo(43)

            'Mantis：11540 【事業所側】UI改善：居宅支援の場合、計画作成者はケアマネ名を表示してください。
            If "" = x支援専門員事業所 Then
                x支援専門員事業所 = Cash支援事業所.GetKobetuMeisyo(46) '居宅支援サービス提供表明事業所名
            End If

            If "" = x支援専門員事業所 Then
                x支援専門員事業所 = Cash支援事業所.GetKobetuMeisyo("AF")
            End If
            '"支援専門員事業所名" 決
            Create表示項目(cd, Mid(x支援専門員事業所, 1, 10), X, Color黒, False, False, 9)
            X += 130
            '計画書作成日のため、実績日時
            Create表示項目(cd, fc.d日付関係.和暦MD(id.表示用_更新日時, False), X, Color黒, False, False, 9)
            X += 55
            Dim str比較 As String = "="
            If id.表示用_計画単位数 > id.表示用_利用単位数 Then
                str比較 = ">"   '計画より利用が少ない場合
                Color利用単位数 = Color.FromArgb(0, 128, 0)
            ElseIf id.表示用_計画単位数 < id.表示用_利用単位数 Then
                str比較 = "<"
                Color利用単位数 = Color.FromArgb(192, 0, 0)
            End If
            Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_計画単位数, "##,##0"), 6, False) & " " & str比較, X, Color黒, False, False, 9)

        End If

        ' X is reset to 588 so the unit and amount columns line up whichever branch ran above.
        X = 588
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_利用単位数, "##,##0"), 6, False), X, Color利用単位数, False, False, 9)

        X += 52
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_給付単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        X += 58
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_自費単位数, "##,##0"), 6, False), X, Color黒, False, False, 9)

        X += 55
        ' Amounts are prefixed with a backslash and padded to a fixed 8 half-width characters so
        ' they right-align like the unit columns.
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定("\" & Format(id.表示用_保険負担額, "###,##0"), 8, False), X, Color黒, False, False, 9)

        X += 55
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定("\" & Format(id.表示用_公費負担額, "###,##0"), 8, False), X, Color黒, False, False, 9)

        X += 65 + 3
        Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定("\" & Format(id.表示用_利用者負担額, "###,##0"), 8, False), X, Color黒, False, False, 9)


    End Sub

    ''' <summary>
    ''' The base formatter runs first. Rows without cached client data keep only its output, and
    ''' screen IDs other than the three handled get no extra items.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        MyBase.Display1行分(cd, id)
        Dim id実績 As c一覧表示_データクラス = id
        If id実績.利用者キャッシュデータ Is Nothing Then Exit Sub

        If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
            一覧リスト_1行編集_利用者別(cd, id実績)

        ElseIf 実績一覧画面ID = en.実績一覧画面.利用者_事業者別 Then
            一覧リスト_1行編集_利用者_事業所別(cd, id実績)

        ElseIf 実績一覧画面ID = en.実績一覧画面.事業者_利用者別 Then
            一覧リスト_1行編集_事業所_利用者別(cd, id実績)

        End If
    End Sub

    Private Sub クライアントForm_一覧リストCheckBoxClick(Index As Integer, ByRef obj As c一覧ComboData)
        ' Rejects indexes outside 一覧データリスト and returns without touching the database.
        If Not (0 <= Index AndAlso Index < 一覧データリスト.Count) Then
            '不正な値で呼び出された場合
            Exit Sub
        End If
        Dim t更新キー As String = 一覧データリスト(Index).内部キー_実績単位数TBL_更新キー
        Debug.Print("key=" & t更新キー)

        ' A lock is taken before the update. The Finally block always releases it: UnLockDB on
        ' success, or CancelLockDB plus a log entry on failure.
        Dim Ado As cAdo = mLock.LockDB(FCLib.en.LOCK_TYPE.通常)
        Dim bl正常終了 As Boolean = False
        Try
            Try
                With Ado
                    ' Selects the unit-count row by its update key, doubling single quotes so the
                    ' key stays one SQL string literal.
                    .GetRs_Update("T_実績管理_単位数管理", String.Format("[更新キー] = '{0}'", Replace(一覧データリスト(Index).内部キー_実績単位数TBL_更新キー, "'", "''")))
                    ' If no row matches, nothing is written but the call still counts as
                    ' successful and unlocks normally.
                    If Not Ado.EOF Then
                        ' The 実績回収 flag follows the checkbox state passed in obj.
                        .SetBoolean("実績回収", obj.IsChecked)
                        .Update()
                    End If
                End With
                bl正常終了 = True
            Catch ex As Exception
                PropLog.ErrCatchMsg = "単位数TBL の更新に失敗しました - " & ex.Message & vbCr & ex.StackTrace
            End Try
        Finally
            If bl正常終了 Then
                UnLockDB(Ado, "", Date.MinValue)
            Else
                CancelLockDB(Ado)
                PropLog.ExceptionLog("実績一覧のCheckBoxClick()：更新キー=" & t更新キー)
            End If
        End Try

    End Sub

End Class
