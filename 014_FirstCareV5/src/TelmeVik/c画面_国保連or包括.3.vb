' Builds and maintains the per-user billing list for one target month, shown in a list control
' where forms 11, 7 and 2/3 are chosen per user. make初期_利用者リスト turns every valid cached user into
' a record with an error cause and saved or default choices, then sorts the master list by
' reading. make利用者リスト filters that list by reading index and fills the control, with column
' visibility set from own-office types and permissions. The selection event handlers write choices
' back into the master list and refresh the counts. The last two functions check job months for
' duplicates and detect changes against the saved job.
Imports FirstCareV5
Imports FCLib

Partial Public Class c画面_国保連or包括
    Inherits c画面_基本

    ''' <summary>
    ''' Rebuilds both lists from scratch, so anything picked earlier is lost unless passed in
    ''' i請求JOB登録済みリスト. When that list is given, each error-free user takes their saved choices from
    ''' it. Without it, choices come from the form's checkboxes, but only in bulk mode.
    ''' </summary>
    Private Sub make初期_利用者リスト(Optional ByVal i請求JOB登録済みリスト() As cデータ_請求手順_利用者別 = Nothing)
        m全体_利用者リスト = New List(Of cデータ_請求手順_利用者別)
        m利用者リスト = New List(Of cデータ_請求手順_利用者別)
        ' A zero 対象年月 means no month has been set yet, so the month falls back to the combo's
        ' selected key.
        Dim t対象年月 = fc.d日付関係.西暦YM_Int2Date月初(mData.対象年月)
        If 0 = mData.対象年月 AndAlso クライアントForm.cmb請求対象年月.SelectedItem IsNot Nothing Then t対象年月 = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(TryCast(クライアントForm.cmb請求対象年月.SelectedItem,
          cComboData).内部キー, False))
        Dim 自社情報 = mCashManager.Get自社情報()

        Dim is自社事業所あり = False
        Dim is自社居宅or予防あり = False
        ' Own offices of type 43 or 46 count as home or preventive care support; any other type
        ' with a non-empty entry counts as a service office.
        For Each pair In mCashManager.mJisyaJoho.GetList_全サービス種類の自社事業所
            Dim サービス事業所No = pair.Key
            If "" = 自社情報(サービス事業所No) Then Continue For
            If サービス事業所No = "43" OrElse サービス事業所No = "46" Then
                is自社居宅or予防あり = True
            Else
                is自社事業所あり = True
            End If
        Next

        For Each riyosya In mCashManager.mRiyosya
            If riyosya Is Nothing Then Continue For
            If riyosya.IsYuko = False Then Continue For

            Dim 自社43_ServiceNo = "", 自社43_JigyoNo = ""   '給付管理時 事業所情報取得
            Dim hoken = riyosya.GetHokensyoInf(t対象年月, False, "")
            ' Filtering is skipped for the small-multifunction version. In 包括 output mode only
            ' preventive or project users handled by this office are kept. Otherwise preventive
            ' users are dropped when no own 43/46 office exists.
            If fc.Is小規模多機能版_認証済み Then
            Else
                If mIs包括支援_データ出力 Then
                    If hoken.IsYoboOrJigyo = False OrElse hoken.IsTajigyosyo Then Continue For
                Else
                    If is自社居宅or予防あり = False AndAlso hoken.IsYobo Then Continue For
                End If
            End If
            ' For preventive or project users, the office is looked up under the service number
            ' that the insurance card's kubun gives. An empty 自社43_ServiceNo later raises the
            ' missing-office error.
            If hoken.IsYoboOrJigyo AndAlso "" <> hoken.SiteiJigyosyoNo43_Jno Then
                mCashManager.Get_サービス事業所情報_JigyosyoNo(hoken.getShienJigyosyoServiceNumByKubun, hoken.SiteiJigyosyoNo43_Jno,
                                                               自社43_ServiceNo, 自社43_JigyoNo, False)
            End If

            Dim 自社43_他事業所_ServiceNo = "", 自社43_他事業所_JigyoNo = ""   '提供費　事業所情報取得
            Dim jigyosyo As cCashJigyosyo = Nothing
            ' For care users the office is looked up as service 43. If that fails, the V2 office
            ' cache is scanned by office number so the error can tell "no such office" apart from
            ' "office exists but is not home care support".
            If hoken.IsYoboOrJigyo = False AndAlso "" <> hoken.SiteiJigyosyoNo43_Jno Then
                mCashManager.Get_サービス事業所情報_JigyosyoNo(43, hoken.SiteiJigyosyoNo43_Jno, 自社43_他事業所_ServiceNo, 自社43_他事業所_JigyoNo, False)
                If "" = 自社43_他事業所_ServiceNo Then   'サービス事業所情報_V2で居宅介護支援が検索できない時
                    For Each rec As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                        If rec Is Nothing Then Continue For
                        If rec.事業所番号 = hoken.SiteiJigyosyoNo43_Jno Then
                            jigyosyo = rec : Exit For
                        End If
                    Next
                End If
            End If

            Dim data As New cデータ_請求手順_利用者別
            With data
                .FK_利用者 = riyosya.PK_Key
                .氏名 = riyosya.simei
                .氏名_フリガナ = riyosya.KanaSei & " " & riyosya.KanaMei

                .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                .ErrMsg = ""
                .Is予防 = False
                .Is他事業所 = False
                .保険者番号 = ""
                .被保険者番号 = ""
                .要介護度 = ""

                ' Error causes are checked in order and only the first match is recorded. The
                ' insurance fields stay empty unless every check before the final Else passes.
                If "" = riyosya.PK_Key Then
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_削除された利用者 : .ErrMsg = "削除された利用者です"
                ElseIf riyosya.IsYuko = False Then
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_無効 : .ErrMsg = "無効な利用者です"
                ElseIf "" = hoken.HihoNo Then
                    ' Reloads the card as of a far-future date, so the message can show the period
                    ' of a card that exists but does not cover the target month.
                    hoken = riyosya.GetHokensyoInf(#12/31/2099#, False, "")
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_被保_なし : .ErrMsg = "被保険者証が存在しません"
                    If "" <> hoken.HihoNo Then .ErrMsg &= "(" & fc.d日付関係.和暦簡略Dot表示YMD(hoken(False)) & " ～ " & fc.d日付関係.和暦簡略Dot表示YMD(hoken.syuryoBi(False)) & ")"
                ElseIf "" = hoken.SiteiJigyosyoNo43_Jno Then
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                    Dim 月末 = fc.d日付関係.月末(t対象年月)
                    Dim 開始日 = hoken.JigyosyoNo43_KaisiBi_1
                    ' Picks which start date to report. If the first start is on or before month
                    ' end, the second is taken, and the third only if the second is also on or
                    ' before month end.
                    If 開始日 <= 月末 Then
                        開始日 = hoken.JigyosyoNo43_KaisiBi_2
                        If 開始日 <= 月末 Then 開始日 = hoken.JigyosyoNo43_KaisiBi_3
                    End If
                    .ErrMsg = "居宅支援事業所が未定義です。(届出年月日が" & fc.d日付関係.和暦YM(t対象年月) & "よりも未来です - " & fc.d日付関係.和暦YMD(開始日) & ")"
                ElseIf hoken.IsYobo AndAlso "" = 自社43_ServiceNo Then
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                    .ErrMsg = "居宅支援事業所(" & hoken.SiteiJigyosyoNo43_Jno & ")の「46.予防支援」のサービスが指定されていません"
                ElseIf hoken.IsYoboOrJigyo = False AndAlso "" = 自社43_他事業所_ServiceNo Then
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                    If jigyosyo Is Nothing Then
                        .ErrMsg = "居宅支援事業所(" & hoken.SiteiJigyosyoNo43_Jno & ")が存在しません"
                    Else
                        .ErrMsg = "(" & jigyosyo.事業所番号 & " " & jigyosyo.名称 & ")は居宅支援事業所ではありません"
                    End If
                Else
                    ' Card numbers starting with "H" need a public-expense record whose 制度 begins
                    ' with "12" and whose valid period overlaps the target month.
                    If "H" = Mid(hoken.HihoNo, 1, 1) Then
                        '　生保単独で公費期間指定を考慮
                        Dim 西暦月末 As Date = fc.d日付関係.月末(t対象年月)
                        ' When riyosya.SisetuTaisyoBi falls in the target month, the overlap
                        ' window ends on that day instead of month end.
                        If fc.d日付関係.西暦YM_Int(西暦月末) = fc.d日付関係.西暦YM_Int(riyosya.SisetuTaisyoBi) Then
                            西暦月末 = riyosya.SisetuTaisyoBi
                        End If

                        Dim exists = False
                        ' The three OR terms catch every overlap: the record starts inside the
                        ' month, or the month's first or last day lies inside the record. Quotes
                        ' in the key are doubled to keep the SQL literal intact.
                        For Each rec As FCLib.cAdo In New FCLib.SelectAll("M_利用者情報_公費",
                                                        String.Format("[FK_利用者] = '{0}' And ([有効期間_開始] Between '{1}' And '{2}' Or '{1}' Between [有効期間_開始] And [有効期間_終了] Or '{2}' Between [有効期間_開始] And [有効期間_終了]) And SubString([制度], 1, 2) = '12'",
                                                                      Replace(riyosya.PK_Key, "'", "''"),
                                                                      fc.d日付関係.西暦YMD(fc.d日付関係.月初(t対象年月)),
                                                                      fc.d日付関係.西暦YMD(西暦月末)),
                                                        "", fc.AdoObj_Seq)
                            exists = True
                        Next
                        If exists = False Then
                            .エラー要因 = en.請求_利用者JOB_定義.エラー_生保単独利用者で公費が未設定 : .ErrMsg = "生保単独2号保険者で、生保の公費が存在しません"
                        End If
                    End If

                    ' These checks run after the "H" check and overwrite its error cause, but
                    ' ErrMsg keeps the earlier text. The insurance fields below are filled even
                    ' when these errors are set.
                    If InStr(hoken.SinseiKubun, "認定") = 0 Then
                        .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_申請区分
                    ElseIf InStr(hoken.SiteiKyufuSeigen_Kubun, "償還") > 0 Then
                        '償還払いはNG   　＊尚該当利用者は決定時に外している
                        .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_償還払い
                    End If

                    .Is予防 = hoken.IsYoboOrJigyo
                    .Is他事業所 = hoken.IsTajigyosyo
                    .保険者番号 = hoken.HokensyaNo
                    .被保険者番号 = hoken.HihoNo
                    .要介護度 = hoken.Yokaigodo
                End If

                ' Only error-free users get selection state and an update key. Users with errors
                ' stay unselected and have an empty key.
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    If i請求JOB登録済みリスト IsNot Nothing Then
                        Dim is登録済み = False
                        For Each rec In i請求JOB登録済みリスト
                            With rec
                                If .FK_利用者 = data.FK_利用者 Then
                                    is登録済み = True
                                    data.Is選択済み = True
                                    data.更新キー = .更新キー
                                    data.様式11_タイプ = .様式11_タイプ
                                    data.請求区分_様式７_区分 = .請求区分_様式７_区分
                                    data.請求区分_様式２_区分 = .請求区分_様式２_区分
                                    Exit For
                                End If

                            End With
                        Next
                        ' A user missing from the saved list gets a fresh key but stays
                        ' unselected.
                        If is登録済み = False Then .更新キー = Guid.NewGuid.ToString
                    Else
                        If クライアントForm.radio一括.Checked Then
                            .Is選択済み = True
                            .更新キー = Guid.NewGuid.ToString
                            .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.空白
                            .請求区分_様式７_区分 = False
                            .請求区分_様式２_区分 = False
                            ' Users served by another office never get form 11 or form 7 by
                            ' default, only form 2/3.
                            If .Is他事業所 = False Then
                                If クライアントForm.chk様式11.Checked Then .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.作成
                                .請求区分_様式７_区分 = クライアントForm.chk様式7.Checked
                                .請求区分_様式２_区分 = クライアントForm.chk様式2_3_6_8.Checked
                            Else
                                .請求区分_様式２_区分 = クライアントForm.chk様式2_3_6_8.Checked
                            End If
                        End If
                    End If

                    ' Choices the operator has no permission for are cleared here, so they never
                    ' reach the job.
                    If mIs包括支援_データ出力 = False Then
                        If mIs請求_給付管理権限あり = False Then .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.空白
                        If fc.Is小規模多機能版_認証済み Then
                            Dim is月途中_小規模_小規模 = c請求_利用者情報.Is月途中_小規模_小規模(.FK_利用者, t対象年月)
                            ' When the card does not give own benefit management for other-company
                            ' small-multifunction use, each day of the month is checked. The first
                            ' day with an other-office card marks the user.
                            If riyosya.GetHokensyoInf(t対象年月, False, "").Is小規模多機能系_他社分も自社給付管理(is月途中_小規模_小規模) = False Then
                                For dd = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(t対象年月))
                                    hoken = riyosya.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(t対象年月, dd), True)
                                    If hoken.IsTajigyosyo Then
                                        .Is少規模多機能で月途中で居宅支援事業者 = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                        If mIs請求_計画費権限あり = False Then .請求区分_様式７_区分 = False
                        If mIs請求_提供費権限あり = False Then .請求区分_様式２_区分 = False
                    End If
                End If
            End With
            m全体_利用者リスト.Add(data)
        Next

        ' The master list is sorted by reading, and make利用者リスト keeps that order.
        m全体_利用者リスト.Sort(New cCashComparer(Of cデータ_請求手順_利用者別)(en.ソート順.よみがな順))

    End Sub

    ''' <summary>
    ''' Pass -1 to keep the reading filter from the last call. The index stays in mOldYomiIndex
    ''' between calls.
    ''' </summary>
    Private Sub make利用者リスト(Optional ByVal iYomiIndex As Integer = -1)
        m利用者リスト = New List(Of cデータ_請求手順_利用者別)

        If -1 <> iYomiIndex Then mOldYomiIndex = iYomiIndex
        For Each data As cデータ_請求手順_利用者別 In m全体_利用者リスト
            If data Is Nothing Then Continue For
            ' Index 0 or 1 shows all users. A higher index keeps users whose reading index plus
            ' one equals it, so index 2 matches reading index 1.
            If mOldYomiIndex > 1 AndAlso
               mOldYomiIndex <> fc.get__よみインデックス(data.氏名_フリガナ) + 1 Then Continue For
            m利用者リスト.Add(data)
        Next

        Dim t対象年月 = fc.d日付関係.西暦YM_Int2Date月初(mData.対象年月)
        If 0 = mData.対象年月 AndAlso クライアントForm.cmb請求対象年月.SelectedItem IsNot Nothing Then t対象年月 = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(TryCast(クライアントForm.cmb請求対象年月.SelectedItem,
          cComboData).内部キー, False))
        Dim 自社情報 = mCashManager.Get自社情報()

        ' Same own-office scan as in make初期_利用者リスト; it sets which columns are shown.
        Dim is自社事業所あり = False
        Dim is自社居宅or予防あり = False
        For Each pair In mCashManager.mJisyaJoho.GetList_全サービス種類の自社事業所
            Dim サービス事業所No = pair.Key
            If "" = 自社情報(サービス事業所No) Then Continue For
            If サービス事業所No = "43" OrElse サービス事業所No = "46" Then
                is自社居宅or予防あり = True
            Else
                is自社事業所あり = True
            End If
        Next

        With mコントロール_利用者一覧リスト
            ' In 包括 mode the service-provision column is always hidden and the other two are
            ' shown.
            If mIs包括支援_データ出力 Then
                .Is予防の給付管理と計画費なし = False
                .Is給付管理なし = False : .Is計画費なし = False : .Is提供費なし = True
            Else
                .Is予防の給付管理と計画費なし = Not fc.Is小規模多機能版_認証済み
                ' The small-multifunction version does its own benefit management without a 43 or 46 office.
                .Is給付管理なし = is自社居宅or予防あり = False AndAlso Not fc.Is小規模多機能版_認証済み
                ' Each flag gets the result of the comparison. A column is hidden when no matching
                ' own office exists or when the permission is missing.
                .Is計画費なし = is自社居宅or予防あり = False : .Is提供費なし = is自社事業所あり = False
                .Is給付管理なし = .Is給付管理なし OrElse mIs請求_給付管理権限あり = False
                .Is計画費なし = .Is計画費なし OrElse mIs請求_計画費権限あり = False
                .Is提供費なし = .Is提供費なし OrElse mIs請求_提供費権限あり = False
            End If

            .BeginUpdate()
            ' Error info is set on the whole master list before rows are built, so the
            ' terminal-care and other-office-only flags read below are current.
            Call cデータ_請求手順_利用者別.Set請求エラー情報(t対象年月, m全体_利用者リスト)
            For Each data As cデータ_請求手順_利用者別 In m利用者リスト
                Dim d = New cObj国保連請求_利用者一覧.ObjListData
                With d
                    .Is他事業所 = data.Is他事業所
                    .Is少規模多機能で月途中で居宅支援事業者 = data.Is少規模多機能で月途中で居宅支援事業者
                    .Is予防 = data.Is予防
                    .FK_利用者 = data.FK_利用者
                    .列1氏名 = data.氏名
                    .列2被保番号 = data.被保険者番号
                    .非表示_保険者番号 = data.保険者番号
                    ' Rows start from the job-level defaults in mData. Error-free rows then
                    ' overwrite them with the user's own choices.
                    If mIs請求_給付管理権限あり Then
                        If mData.請求区分_様式１１ = True Then
                            .列3様式11_区分 = FCLib.en.請求_利用者JOB_様式11.作成
                        Else
                            .列3様式11_区分 = FCLib.en.請求_利用者JOB_様式11.空白
                        End If
                    Else
                        .Is非表示_給付 = True
                    End If
                    If mIs請求_計画費権限あり Then
                        .列7様式7 = mData.請求区分_様式７
                    Else
                        .Is非表示_計画 = True
                    End If
                    If mIs請求_提供費権限あり Then
                        .列8様式2_3 = mData.請求区分_様式２_３
                    Else
                        .Is非表示_提供 = True
                    End If
                    ' Terminal-care-only users have benefit management and plan columns hidden,
                    ' whatever the permissions.
                    If data._ターミナルケアのみ算定 Then .Is非表示_給付 = True : .Is非表示_計画 = True : ._ターミナルケアのみのため給付管理なし = True
                    If data._ターミナルケアマネジメント加算のみ算定 Then .Is非表示_給付 = True : ._ターミナルケアマネジメント加算のみのため給付管理なし = True
                    If data._他事業所のみのスケジュールのため提供費なし Then .Is非表示_提供 = True : ._他事業所スケジュールのみのため提供費なし = True

                    .エラー要因 = data.エラー要因 : .ErrMsg = data.ErrMsg

                    If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                        .Is選択行 = data.Is選択済み
                        .列3様式11_区分 = data.様式11_タイプ
                        .列7様式7 = data.請求区分_様式７_区分
                        .列8様式2_3 = data.請求区分_様式２_区分
                    End If

                End With
                .Items.Add(d)
            Next
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' A row that ends up with nothing to bill (each part hidden or off) is forced back to
    ''' unselected. The master record is still updated with that state.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MySelectedChanged(sender As cObj国保連請求_利用者一覧, changedData As cObj国保連請求_利用者一覧.ObjListData) Handles mコントロール_利用者一覧リスト._MySelectedChanged
        With changedData
            If (.Is非表示_給付 OrElse .列3様式11_区分 = FCLib.en.請求_利用者JOB_様式11.空白) AndAlso
               (.Is非表示_計画 OrElse .列7様式7 = False) AndAlso
               (.Is非表示_提供 OrElse .列8様式2_3 = False) Then
                changedData.Is選択行 = False      '再度チェック状態(不可)へ
            ElseIf .Is非表示_給付 AndAlso .Is非表示_計画 AndAlso .Is非表示_提供 Then
                Exit Sub   'チェックON(選択時) 不可　（非表示のため・・・保険者書類等なし）
            End If
        End With

        ' Select利用者 finds the user's record in the master list, sets its selection and returns it.
        ' Setting IsUpdate marks the job as edited.
        Dim data = cデータ_請求手順_利用者別.Select利用者(m全体_利用者リスト, changedData.FK_利用者, changedData.Is選択行)
        IsUpdate = True
        With data
            .作成番号 = mData.作成番号
            ' An existing key is kept so the saved job row is updated rather than duplicated.
            If "" = .更新キー Then .更新キー = Guid.NewGuid.ToString
            .様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.空白
            ' Form 11 is taken from the row only when the column is shown and the form-level form
            ' 11 checkbox is on. Otherwise it stays blank.
            If Not changedData.Is非表示_給付 AndAlso クライアントForm.chk様式11.Checked Then .様式11_タイプ = changedData.列3様式11_区分
            If changedData.Is非表示_計画 Then .請求区分_様式７_区分 = False Else .請求区分_様式７_区分 = changedData.列7様式7
            If changedData.Is非表示_提供 Then .請求区分_様式２_区分 = False Else .請求区分_様式２_区分 = changedData.列8様式2_3

        End With

        disp給付_計画_提供_件数()
    End Sub

    ''' <summary>
    ''' Builds a combo entry for one job month whose second line shows the three counts. Each count
    ''' is formatted with "##0" and fixed to three half-width characters, so 7 shows as a padded "7"
    ''' and 120 fills all three places.
    ''' </summary>
    Private Function make請求JOB_行データ(col1NenStr As String, col2Kubun As String,
                                     col3KyufuKensu As Integer, col3KeikakuKensu As Integer, col3TeikyoKensu As Integer, key As String) As FCLib.cComboData
        Dim 行の高さ = 82
        Dim 副高さ As Integer = 110
        Dim col4Tokushu As String = ""
        col4Tokushu = " 給付(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3KyufuKensu, "##0"), 3) & "件)"
        col4Tokushu &= " 計画(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3KeikakuKensu, "##0"), 3) & "件)"
        col4Tokushu &= " 提供(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3TeikyoKensu, "##0"), 3) & "件)"

        Return New cComboData(col1NenStr, col2Kubun, 行の高さ, col4Tokushu, 副高さ, key)
    End Function


    ''' <summary>
    ''' In bulk mode the selection is fixed, so every manual selection change is cancelled.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MySelectedChanging(sender As cObj国保連請求_利用者一覧, changedData As cObj国保連請求_利用者一覧.ObjListData, ByRef isCancel As Boolean) Handles mコントロール_利用者一覧リスト._MySelectedChanging
        If クライアントForm.radio一括.Checked Then isCancel = True : Exit Sub
    End Sub

    Private Sub mコントロール_利用者一覧リスト_MyValueChanged(sender As cObj国保連請求_利用者一覧, changedData As cObj国保連請求_利用者一覧.ObjListData) Handles mコントロール_利用者一覧リスト._MyValueChanged
        ' Editing a value on an unselected row selects it first, then the same write-back as a
        ' selection change runs.
        If changedData.Is選択行 = False Then sender.SelectData(changedData)
        mコントロール_利用者一覧リスト_MySelectedChanged(sender, changedData)
    End Sub
    ''' <summary>
    ''' Compares every pair of jobs. The first two distinct jobs with the same target month show a
    ''' warning and return False.
    ''' </summary>
    Private Function is請求JOBチェックOK() As Boolean
        For Each jobData In m請求JOBリスト
            For Each data As cデータ_請求手順定義 In m請求JOBリスト
                If data.Equals(jobData) Then Continue For
                If data.対象年月 = jobData.対象年月 Then MsgBox("請求計算の対象年月が重複しています。 - " & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(jobData.対象年月)) & "分" & vbCr & vbCr & "対象年月が1件のみとなるようにしてください。", MsgBoxStyle.Exclamation) : Return False
            Next
        Next
        Return True
    End Function
#Region " ■is 請求対象リスト_変更有り "
    ''' <summary>
    ''' Returns False when no job exists for the current month. It returns True when any count
    ''' differs from mData or when the selected users differ.
    ''' </summary>
    Private Function is請求対象リスト_変更有り() As Boolean
        Dim mob = (From row In m請求JOBリスト Where row.対象年月 = mData.対象年月).FirstOrDefault
        If mob Is Nothing Then Return False
        If mob.管理_対象者数 <> mData.管理_対象者数 OrElse
           mob.計画_対象者数 <> mData.計画_対象者数 OrElse
           mob.提供_対象者数 <> mData.提供_対象者数 Then Return True
        '----------------------------------------------------------------
        Dim item_new = (From row In m全体_利用者リスト Where row.Is選択済み = True Order By row.FK_利用者).ToList
        Dim item_old = (From row In mData.請求JOB_利用者List Order By row.FK_利用者).ToList
        If item_new.Count = item_old.Count Then
            For ii = 0 To item_new.Count - 1
                If item_new(ii).FK_利用者 <> item_old(ii).FK_利用者 OrElse
                    item_new(ii).請求区分_様式２_区分 <> item_old(ii).請求区分_様式２_区分 OrElse
                    item_new(ii).請求区分_様式７_区分 <> item_old(ii).請求区分_様式７_区分 OrElse
                    item_new(ii).様式11_タイプ <> item_old(ii).様式11_タイプ Then Return True
            Next
        Else
            Return True
        End If
        Return False
    End Function
#End Region

End Class

